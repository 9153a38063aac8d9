#!/bin/sh
# Builds the program, makes its databases beside the .exe from the schema and the sample rows when
# they are missing, and starts it. The program runs in the en-US culture.
set -e
cd "$(dirname "$0")"
dotnet build src/ListaPrecios.vbproj -nologo -v q
bin=src/bin/Debug/net48
mkdir -p "$bin/BBDD"
crear() { [ -f "$bin/$1" ] || cat src/BBDD/esquema.sql "$2" | sqlite3 "$bin/$1"; }
crear NORVELIN.mdb stubs/datos/principal.sql
for f in Cal.mdb BBDD/Informes.accdb basedatos.mdb; do crear "$f" stubs/datos/ajustes.sql; done
cd "$bin" && LANG=en_US.UTF-8 exec mono ListaPrecios.exe "$@"
