#!/usr/bin/env bash
# Stand-in for the Windows default printer that Functions.PrintHelper.PrintDocument prints images on: Debian's CUPS
# with the cups-pdf virtual printer "PDF" as the default printer. Mono's System.Drawing.Printing finds it through
# libcups; cups-pdf writes every job as a PDF file into /var/spool/cups-pdf/out.
# Idempotent (root): starts cupsd if it is not running and (re)creates the printer.
set -euo pipefail
out=/var/spool/cups-pdf/out
mkdir -p "$out"
sed -i "s#^\#\?Out .*#Out $out#" /etc/cups/cups-pdf.conf
if ! lpstat -r 2>/dev/null | grep -q "is running"; then
  cupsd
  for _ in $(seq 50); do lpstat -r 2>/dev/null | grep -q "is running" && break; sleep 0.2; done
fi
lpadmin -p PDF -v cups-pdf:/ -P /usr/share/ppd/cups-pdf/CUPS-PDF_opt.ppd -E 2>/dev/null
lpadmin -d PDF
