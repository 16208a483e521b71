#!/usr/bin/env bash
# Stands in for a printer: CUPS with cups-pdf (Debian's cups and printer-driver-cups-pdf) as the
# default printer "PDF". Each print job becomes a file /var/spool/cups-pdf/<user>/job_<n>-<title>.pdf.
# Run as root; starts cupsd when it is not running.
set -e
sed -i -e 's|^#\?Out .*|Out /var/spool/cups-pdf/${USER}|' -e 's|^#\?Label .*|Label 1|' /etc/cups/cups-pdf.conf
if ! lpstat -r 2>/dev/null | grep -q "is running"; then
  /usr/sbin/cupsd
  until lpstat -r 2>/dev/null | grep -q "is running"; do sleep 0.2; done
fi
lpadmin -p PDF -E -v cups-pdf:/ -P /usr/share/ppd/cups-pdf/CUPS-PDF_opt.ppd
lpadmin -d PDF
