#!/bin/bash
# Builds the program, starts the private MariaDB (schema and seed on first run) and the program
# under Mono, with the local SMTP sink (tools/smtp.sh) and the PDF printer (tools/printer.sh). On a
# machine with no display it runs on a virtual one (xvfb-run).
set -e
ROOT="$(cd "$(dirname "$0")/.." && pwd)"
cd "$ROOT"
dotnet build src/EvdaDex.vbproj -nologo -v q
dotnet build stubs/InvoiceGateway/InvoiceGateway.vbproj -nologo -v q
bash db/start-db.sh
# Teleaggiornamento fetches the new version from run/update/ (the place standing in for the share).
mkdir -p run/update
mariadb --no-defaults -h 127.0.0.1 -u evdadex -pevdadex belralio \
  -e "UPDATE tab_opzioni SET update_software='$ROOT/run/update/EvdaDex.exe' WHERE IFNULL(update_software,'')=''"
# the e-invoice service stand-in on 127.0.0.1:8755; the program's SdiWebService setting points at it
if ! (exec 3<>/dev/tcp/127.0.0.1/8755) 2>/dev/null; then
  mono stubs/InvoiceGateway/bin/Debug/InvoiceGateway.exe 8755 "$ROOT/run/invoice-gateway" >/dev/null 2>&1 &
  GATEWAY=$!
fi
bash tools/smtp.sh
bash tools/printer.sh
# The first time, the e-mail report options point at the sink: a daily report, the first one sent
# at this start.
mariadb --no-defaults -h 127.0.0.1 -u evdadex -pevdadex belralio -e "UPDATE tab_opzioni_invio_report SET \
  tipologia_invio='G', smtp_server='localhost', smtp_port='${SMTP_PORT:-2525}', smtp_user='magazzino@evdadex.local', \
  email_invio='qualita@evdadex.local' WHERE id_sys=1 AND IFNULL(smtp_server,'')=''"
cd src/bin/Debug
sed -i 's#https://www.invoice-gateway.example#http://127.0.0.1:8755#' EvdaDex.exe.config
export MONO_IOMAP=all
source "$ROOT/tools/com5.sh" "$PWD"
# the stand-ins started here end with this script
trap 'kill ${GATEWAY:-} ${COM5_PID:-} 2>/dev/null' EXIT
if [ -n "$DISPLAY" ]; then
  mono EvdaDex.exe
else
  # a window manager (openbox, when installed) gives the forms their Activated events
  xvfb-run -a -s "-screen 0 1280x1024x24" sh -c '(command -v openbox >/dev/null && openbox &) ; mono EvdaDex.exe'
fi
