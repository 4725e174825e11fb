#!/bin/bash
# Stand-in for the office printer (the program prints through PrintDocument on the default
# printer): Debian's CUPS with the cups-pdf driver. Starts cupsd when it isn't running and adds the
# printer "PDF" as the default when it is missing; each printed job lands as a PDF file in the
# Out folder of /etc/cups/cups-pdf.conf (~/PDF of the user who prints). Safe to run twice.
pgrep -x cupsd >/dev/null || cupsd
for i in $(seq 1 30); do lpstat -r 2>/dev/null | grep -q "is running" && break; sleep 0.3; done
if ! lpstat -p PDF >/dev/null 2>&1; then
  lpadmin -p PDF -v cups-pdf:/ -E -P /usr/share/ppd/cups-pdf/CUPS-PDF_opt.ppd 2>/dev/null
  lpadmin -d PDF
fi
echo "Printer PDF ready (cups-pdf), printed pages in $HOME/PDF"
