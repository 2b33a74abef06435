#!/usr/bin/env bash
# Printer stand-in: a printer is a device and is not rebuilt here. This installs Debian's CUPS with
# its PDF printer, starts the CUPS daemon and makes a cups-pdf queue the default printer, so that
# File > Print has a printer to preview for and prints to a PDF file (under ~/PDF by default).
set -euo pipefail
DEBIAN_FRONTEND=noninteractive apt-get install -y cups printer-driver-cups-pdf
pgrep -x cupsd >/dev/null || cupsd
lpadmin -p PDF -E -v cups-pdf:/ -m lsb/usr/cups-pdf/CUPS-PDF_opt.ppd
lpadmin -d PDF
