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
# the runner runs from the tests' folder: the program takes its own folder (report\, temp\...) from
# the entry assembly, so it finds the report layouts copied there
cp -n "$(dirname "$RUNNER")"/xunit.* .
export MONO_IOMAP=all
xvfb-run -a -s "-screen 0 1280x1024x24" mono xunit.console.exe EvdaDex.Tests.dll -parallel none -noappdomain -noshadow "$@"
