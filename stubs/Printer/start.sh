#!/usr/bin/env bash
# Stands in for the office printer: Debian's CUPS with cups-pdf as the default printer "PDF",
# so that what the program prints comes out as PDF files (in ~/PDF, or ACC_PDF_DIR).
#   bash stubs/Printer/start.sh     (installs what is missing, starts cupsd, adds the printer)
set -euo pipefail
if ! command -v cupsd >/dev/null || [ ! -e /usr/lib/cups/backend/cups-pdf ]; then
  apt-get update -qq
  DEBIAN_FRONTEND=noninteractive apt-get install -y -qq cups printer-driver-cups-pdf >/dev/null
fi
out=${ACC_PDF_DIR:-$HOME/PDF}
mkdir -p "$out"
sed -i "s|^#\?Out .*|Out $out|" /etc/cups/cups-pdf.conf
pgrep -x cupsd >/dev/null || cupsd
for i in $(seq 1 50); do lpstat -r >/dev/null 2>&1 && break; sleep 0.2; done
if ! lpstat -p PDF >/dev/null 2>&1; then
  lpadmin -p PDF -v cups-pdf:/ -E -m lsb/usr/cups-pdf/CUPS-PDF_opt.ppd
fi
lpoptions -d PDF >/dev/null
echo "printer PDF -> $out"
