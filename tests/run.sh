#!/usr/bin/env bash
# Builds the program, its stand-ins and the tests, and runs the tests under Xvfb.
set -e
source "$(dirname "$0")/../stubs/entorno.sh"
dotnet build "$raiz/ContadorDePulsos.slnx" -nologo -v q
DOTNET_CLI_UI_LANGUAGE=en xvfb-run -a -s "-screen 0 1280x800x24" dotnet test "$raiz/tests/ContadorDePulsosIndustria.Tests.vbproj" --no-build -nologo --blame-hang-timeout 120s "$@"
