#!/usr/bin/env bash
# Printer stand-in: replaces a real printer. Starts CUPS and adds the cups-pdf virtual printer "PDF"
# as the default, so printed pages land as PDF files (in ~/PDF of the user who prints).
# Installs nothing: needs Debian's cups and printer-driver-cups-pdf.
running() { lpstat -r 2>/dev/null | grep -q "is running"; }
running || cupsd || exit 1
for i in $(seq 50); do running && break; sleep 0.2; done
lpadmin -p PDF -v cups-pdf:/ -m lsb/usr/cups-pdf/CUPS-PDF_opt.ppd -E 2>/dev/null && lpadmin -d PDF
