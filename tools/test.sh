#!/bin/bash
# Builds the program and its tests, starts the private MariaDB (db/start-db.sh), then runs the
# xunit tests under Mono on a virtual display. tools/smtp.sh starts the local SMTP sink,
# tools/printer.sh the PDF printer.
set -e
ROOT="$(cd "$(dirname "$0")/.." && pwd)"
cd "$ROOT"
dotnet build tests/EvdaDex.Tests/EvdaDex.Tests.vbproj -nologo -v q
dotnet build stubs/InvoiceGateway/InvoiceGateway.vbproj -nologo -v q
bash db/start-db.sh
# the e-invoice service stand-in on 127.0.0.1:8755 (the tests point SdiWebService at it)
if ! (exec 3<>/dev/tcp/127.0.0.1/8755) 2>/dev/null; then
  mono stubs/InvoiceGateway/bin/Debug/InvoiceGateway.exe 8755 "$ROOT/run/invoice-gateway" >/dev/null 2>&1 &
  GATEWAY=$!
  sleep 1
fi
bash tools/smtp.sh
bash tools/printer.sh
cd tests/EvdaDex.Tests/bin/Debug
# The runner sits beside the program: the program's folders (temp, report, download...) are made
# where the entry assembly is, as when EvdaDex.exe runs.
R=~/.nuget/packages/xunit.runner.console/2.9.3/tools/net48
cp $R/*.exe $R/*.dll $R/*.config .
# the runner reads the program's settings from the program's own .config, as EvdaDex.exe does
cp EvdaDex.exe.config xunit.console.exe.config
export MONO_IOMAP=all
source "$ROOT/tools/com5.sh" "$PWD"
# the stand-ins started here end with this script
trap 'kill ${GATEWAY:-} ${COM5_PID:-} 2>/dev/null' EXIT
xvfb-run -a -s "-screen 0 1280x1024x24" mono xunit.console.exe EvdaDex.Tests.dll -parallel none -noappdomain -noshadow "$@"
