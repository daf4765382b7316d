#!/bin/bash
# Stand-in for the slip printer: starts CUPS and adds the PDF printer H0302KG-PDF (printer-driver-cups-pdf), which
# the screen XML names, so a print lands as a PDF in ~/PDF. Also maps the Windows font names the forms ask for
# ("ＭＳ ゴシック" and others) to the IPA Gothic fonts (fonts.conf). Run as root; safe to run again.
set -euo pipefail
DIR="$(cd "$(dirname "${BASH_SOURCE[0]}")" && pwd)"

if ! cmp -s "$DIR/fonts.conf" /etc/fonts/local.conf; then
    cp "$DIR/fonts.conf" /etc/fonts/local.conf
    fc-cache -f >/dev/null
fi

if ! lpstat -r 2>/dev/null | grep -q "scheduler is running"; then
    service cups start >/dev/null 2>&1 || cupsd
    for _ in $(seq 1 30); do
        lpstat -r 2>/dev/null | grep -q "scheduler is running" && break
        sleep 1
    done
fi
if ! lpstat -p H0302KG-PDF >/dev/null 2>&1; then
    lpadmin -p H0302KG-PDF -v cups-pdf:/ -m lsb/usr/cups-pdf/CUPS-PDF_opt.ppd -E 2>/dev/null
fi
lpstat -p H0302KG-PDF
