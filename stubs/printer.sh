#!/bin/sh
# Stand-in for a printer: starts CUPS with a cups-pdf queue "PDF" as the default printer, so that a
# printout ends as a PDF file (in $HOME/PDF, or /var/spool/cups-pdf/ANONYMOUS). Run as root once
# per boot; needs Debian's cups and printer-driver-cups-pdf.
set -e
pgrep -x cupsd >/dev/null || cupsd
for i in 1 2 3 4 5 6 7 8 9 10; do lpstat -r >/dev/null 2>&1 && break; sleep 1; done
lpadmin -p PDF -E -v cups-pdf:/ -m lsb/usr/cups-pdf/CUPS-PDF_opt.ppd 2>/dev/null || lpadmin -p PDF -E -v cups-pdf:/ -m everywhere 2>/dev/null || lpadmin -p PDF -E -v cups-pdf:/
lpadmin -d PDF
