#!/usr/bin/env bash
# Stand-in for a real printer: starts CUPS and adds the virtual PDF printer "PDF" (cups-pdf).
set -e
pgrep -x cupsd >/dev/null || cupsd
for i in $(seq 1 20); do lpstat -r >/dev/null 2>&1 && break; sleep 0.5; done
lpadmin -p PDF -v cups-pdf:/ -m lsb/usr/cups-pdf/CUPS-PDF_noopt.ppd -E
