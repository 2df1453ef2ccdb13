#!/usr/bin/env bash
# Stand-in for the printer: Debian's CUPS with the cups-pdf printer ("PDF", made the default), so a printed
# report lands as a PDF file (under /var/spool/cups-pdf or ~/PDF, see /etc/cups/cups-pdf.conf).
# Starts cupsd when it is not running and adds the printer when it is missing. Safe to run again.
pgrep -x cupsd >/dev/null || { cupsd 2>/dev/null || /usr/sbin/cupsd; }
for i in $(seq 1 50); do lpstat -r 2>/dev/null | grep -q "is running" && break; sleep 0.2; done
if ! lpstat -p PDF >/dev/null 2>&1; then
  model=$(lpinfo -m 2>/dev/null | grep -o '^[^ ]*CUPS-PDF_opt.ppd' | head -n1)
  lpadmin -p PDF -E -v cups-pdf:/ -m "${model:-lsb/usr/cups-pdf/CUPS-PDF_opt.ppd}" || exit 1
fi
lpoptions -d PDF >/dev/null
