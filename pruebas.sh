#!/bin/sh
# Builds the program and its tests, and runs the tests under Mono in the en-US culture.
# Without a display, run it as: xvfb-run -a ./pruebas.sh
set -e
cd "$(dirname "$0")"
dotnet build tests/ListaPrecios.Tests/ListaPrecios.Tests.vbproj -nologo -v q
cd tests/ListaPrecios.Tests/bin/Debug/net48
LANG=en_US.UTF-8 mono xunit.console.exe ListaPrecios.Tests.dll -parallel none -noshadow "$@"
