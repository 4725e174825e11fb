#!/bin/bash
# Builds the program, starts the private MariaDB (schema and seed on first run) and the program
# under Mono, with the local SMTP sink (tools/smtp.sh). On a machine with no display it runs on a
# virtual one (xvfb-run).
set -e
ROOT="$(cd "$(dirname "$0")/.." && pwd)"
cd "$ROOT"
dotnet build src/EvdaDex.vbproj -nologo -v q
bash db/start-db.sh
bash tools/smtp.sh
# The first time, the e-mail report options point at the sink: a daily report, the first one sent
# at this start.
mariadb --no-defaults -h 127.0.0.1 -u evdadex -pevdadex belralio -e "UPDATE tab_opzioni_invio_report SET \
  tipologia_invio='G', smtp_server='localhost', smtp_port='${SMTP_PORT:-2525}', smtp_user='magazzino@evdadex.local', \
  email_invio='qualita@evdadex.local' WHERE id_sys=1 AND IFNULL(smtp_server,'')=''"
cd src/bin/Debug
export MONO_IOMAP=all
if [ -n "$DISPLAY" ]; then
  exec mono EvdaDex.exe
else
  exec xvfb-run -a -s "-screen 0 1280x1024x24" mono EvdaDex.exe
fi
