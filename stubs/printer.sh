#!/usr/bin/env bash
# Printer stand-in: this machine has no printer, so this script gives it one. It installs
# Debian's CUPS and its PDF driver where they are missing, starts cupsd where it isn't running,
# and makes a queue named PDF the default printer. Whatever is printed on it lands as a PDF file
# in ~/PDF of the user who printed.
set -e
if ! command -v cupsd >/dev/null || [ ! -e /usr/share/ppd/cups-pdf/CUPS-PDF_noopt.ppd ]; then
    apt-get update
    DEBIAN_FRONTEND=noninteractive apt-get install -y cups printer-driver-cups-pdf
fi
pgrep -x cupsd >/dev/null || cupsd
lpadmin -p PDF -v cups-pdf:/ -E -P /usr/share/ppd/cups-pdf/CUPS-PDF_noopt.ppd
lpadmin -d PDF
