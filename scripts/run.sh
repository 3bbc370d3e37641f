#!/usr/bin/env bash
# Builds AutoLib, starts PostgreSQL and the printer, creates the AutoLib database when it is
# missing and starts the program (on the display in DISPLAY).
set -e
cd "$(dirname "$0")/.."
dotnet build src -v q -nologo
bash scripts/services.sh
bash scripts/setup-db.sh AutoLib src/bin/Debug/net48
cd src/bin/Debug/net48
MONO_IOMAP=all exec mono BriraTo.exe
