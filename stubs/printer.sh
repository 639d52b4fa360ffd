#!/usr/bin/env bash
# Printer stand-in, not part of the program: these machines have no printer. This installs
# Debian's CUPS with a CUPS-PDF queue named PDF, starts cupsd and makes PDF the default printer,
# so a job from File > Print ends as a PDF file in the printing user's ~/PDF (for root, /root/PDF).
set -e
if ! command -v cupsd >/dev/null || [ ! -d /usr/share/ppd/cups-pdf ]; then
  apt-get update -qq
  DEBIAN_FRONTEND=noninteractive apt-get install -y -qq cups printer-driver-cups-pdf
fi
pgrep -x cupsd >/dev/null || cupsd
for i in $(seq 20); do lpstat -r >/dev/null 2>&1 && break; sleep 0.5; done
lpadmin -p PDF -E -v cups-pdf:/ -P /usr/share/ppd/cups-pdf/CUPS-PDF_opt.ppd
lpadmin -d PDF
