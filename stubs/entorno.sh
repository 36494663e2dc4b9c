# Sourced by iniciar.sh and tests/run.sh: installs what a new machine lacks, builds the native
# stand-ins of stubs/ (kernel32's GetVolumeInformation, the modem lines of a pty) and sets what
# the program needs under Mono.
raiz=$(cd "$(dirname "${BASH_SOURCE[0]}")/.." && pwd)
if ! command -v mono >/dev/null || ! command -v socat >/dev/null || ! command -v xvfb-run >/dev/null || ! command -v gcc >/dev/null || ! command -v xdotool >/dev/null; then
    apt-get update -qq && DEBIAN_FRONTEND=noninteractive apt-get install -y -qq mono-complete xvfb xauth socat gcc python3 xdotool >/dev/null
fi
mkdir -p "$raiz/stubs/bin"
gcc -shared -fPIC -O2 -o "$raiz/stubs/bin/libkernel32.so" "$raiz/stubs/kernel32/kernel32.c"
gcc -shared -fPIC -O2 -o "$raiz/stubs/bin/libptymodem.so" "$raiz/stubs/serial/ptymodem.c" -ldl
export MONO_IOMAP=all LANG=es_MX.UTF-8
# Mono's own config maps kernel32.dll into its process, so the stand-in is preloaded there.
export LD_PRELOAD="$raiz/stubs/bin/libptymodem.so $raiz/stubs/bin/libkernel32.so"
