#!/bin/bash
# Builds the program, starts the private MariaDB (schema and seed on first run) and the program
# under Mono. On a machine with no display it runs on a virtual one (xvfb-run).
set -e
ROOT="$(cd "$(dirname "$0")/.." && pwd)"
cd "$ROOT"
dotnet build src/EvdaDex.vbproj -nologo -v q
bash db/start-db.sh
cd src/bin/Debug
export MONO_IOMAP=all
source "$ROOT/tools/com5.sh" "$PWD"
if [ -n "$DISPLAY" ]; then
  mono EvdaDex.exe
else
  xvfb-run -a -s "-screen 0 1280x1024x24" mono EvdaDex.exe
fi
