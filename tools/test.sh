#!/bin/bash
# Builds the program and its tests, starts the private MariaDB (db/start-db.sh), then runs the
# xunit tests under Mono on a virtual display.
set -e
ROOT="$(cd "$(dirname "$0")/.." && pwd)"
cd "$ROOT"
dotnet build tests/EvdaDex.Tests/EvdaDex.Tests.vbproj -nologo -v q
bash db/start-db.sh
RUNNER="$(find ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net48 -name xunit.console.exe | head -1)"
cd tests/EvdaDex.Tests/bin/Debug
export MONO_IOMAP=all
source "$ROOT/tools/com5.sh" "$PWD"
xvfb-run -a -s "-screen 0 1280x1024x24" mono "$RUNNER" EvdaDex.Tests.dll -parallel none -noappdomain -noshadow "$@"
