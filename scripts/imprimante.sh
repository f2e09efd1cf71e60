#!/usr/bin/env bash
# Imprimante PDF par défaut (CUPS et cups-pdf) : les impressions vont dans ~/PDF
set -euo pipefail
pgrep -x cupsd > /dev/null || /usr/sbin/cupsd
for i in $(seq 50); do lpstat -r 2>/dev/null | grep -q "is running" && break; sleep 0.2; done
lpadmin -p PDF -v cups-pdf:/ -P /usr/share/ppd/cups-pdf/CUPS-PDF_opt.ppd -E
lpadmin -d PDF
