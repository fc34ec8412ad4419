#!/usr/bin/env bash
# Stand-in for the printer, which is a device and is not rebuilt: CUPS with the PDF queue of
# Debian's printer-driver-cups-pdf, made the default printer. Under Mono, Print and Preview go to
# CUPS; a printed list lands as a PDF in $HOME/PDF. Starts cupsd when it is not running.
set -eu
pgrep -x cupsd >/dev/null || cupsd
for _ in $(seq 50); do lpstat -r 2>/dev/null | grep -q "is running" && break; sleep 0.2; done
lpadmin -p PDF -v cups-pdf:/ -E -m lsb/usr/cups-pdf/CUPS-PDF_opt.ppd
lpadmin -d PDF
