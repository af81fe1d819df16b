#!/bin/sh
# Stand-in for the label printer (a device): CUPS with cups-pdf as the default printer 'PDF'.
# Every job printed to it lands as a PDF in $HOME/PDF. Run as root before starting the program.
set -e
command -v cupsd >/dev/null && command -v pdftotext >/dev/null && [ -e /usr/lib/cups/backend/cups-pdf ] || {
    apt-get update -q
    DEBIAN_FRONTEND=noninteractive apt-get install -y -q cups printer-driver-cups-pdf poppler-utils
}
for i in $(seq 30); do
    lpstat -r 2>/dev/null | grep -q "is running" && break
    pgrep -x cupsd >/dev/null || cupsd
    sleep 1
done
lpadmin -p PDF -v cups-pdf:/ -m lsb/usr/cups-pdf/CUPS-PDF_opt.ppd -E
lpadmin -d PDF
