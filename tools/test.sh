#!/bin/bash
# Builds the program and its tests, starts the private MariaDB (db/start-db.sh), then runs the
# xunit tests under Mono on a virtual display. tools/smtp.sh starts the local SMTP sink.
set -e
ROOT="$(cd "$(dirname "$0")/.." && pwd)"
cd "$ROOT"
dotnet build tests/EvdaDex.Tests/EvdaDex.Tests.vbproj -nologo -v q
bash db/start-db.sh
bash tools/smtp.sh
RUNNER="$(find ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net48 -name xunit.console.exe | head -1)"
cd tests/EvdaDex.Tests/bin/Debug
export MONO_IOMAP=all
xvfb-run -a -s "-screen 0 1280x1024x24" mono "$RUNNER" EvdaDex.Tests.dll -parallel none -noappdomain -noshadow "$@"
