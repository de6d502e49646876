#!/bin/bash
# STAND-IN for the receipt printer: Debian's CUPS with a cups-pdf queue "PDF" as the default
# printer. A printed receipt lands as a PDF in $HOME/PDF. Starts cupsd when it is not running.
set -e
if ! lpstat -r 2>/dev/null | grep -q "is running"; then
  /usr/sbin/cupsd
  for i in $(seq 50); do lpstat -r 2>/dev/null | grep -q "is running" && break; sleep 0.2; done
fi
if ! lpstat -d 2>/dev/null | grep -q "PDF"; then
  lpadmin -p PDF -E -v cups-pdf:/ -m lsb/usr/cups-pdf/CUPS-PDF_opt.ppd
  lpadmin -d PDF
  lpoptions -d PDF >/dev/null
fi
