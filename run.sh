#!/usr/bin/env bash
# Starts the program as a user runs it, against ORCA's database stand-in (stubs/orca-db.sh).
set -e
cd "$(dirname "$0")"
dotnet build src -c Release -nologo -v q
stubs/orca-db.sh
LANG=ja_JP.UTF-8 MONO_IOMAP=all exec mono src/bin/Release/net48/ORCADrugMasterMente.exe "$@"
