#!/usr/bin/env bash
# Starts the pulse counter console with its stand-ins from stubs/: COM1 (the pulse sensor) and
# COM2 (the LED sign) as pseudo-terminals in run/, the sign stand-in writing run/letrero.log, and
# kernel32's GetVolumeInformation. Uses $DISPLAY, or Xvfb when there is none.
# Use: ./iniciar.sh [console.vscp]
set -e
source "$(dirname "$0")/stubs/entorno.sh"
args=()
for a in "$@"; do [ -e "$a" ] && a=$(realpath "$a"); args+=("$a"); done
dotnet build "$raiz/ContadorDePulsosIndustria/src/ContadorDePulsosIndustria.vbproj" -nologo -v q
mkdir -p "$raiz/run" && cd "$raiz/run"
trap 'kill $(jobs -p) 2>/dev/null' EXIT
socat pty,raw,echo=0,link=COM1 pty,raw,echo=0,link=COM1.sensor &
socat pty,raw,echo=0,link=COM2 pty,raw,echo=0,link=COM2.letrero &
sleep 1
python3 "$raiz/stubs/serial/letrero.py" &
exe="$raiz/ContadorDePulsosIndustria/src/bin/Debug/net48/ContadorDePulsosIndustria.exe"
if [ -n "$DISPLAY" ]; then
    mono "$exe" "${args[@]}"
else
    xvfb-run -a -s "-screen 0 1280x800x24" mono "$exe" "${args[@]}"
fi
