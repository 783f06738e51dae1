#!/bin/sh
# Stand-in for the Windows printer: starts cupsd (if it is not running) with one queue, "PDF", on
# Debian's cups-pdf, so that PrinterSettings.InstalledPrinters lists it. Printed pages land as
# PDF files in the folder this script prints (cups-pdf's output folder for the printing user).
# Run as root.
set -e
if ! lpstat -r 2>/dev/null | grep -q "is running"; then
    /usr/sbin/cupsd
    for i in 1 2 3 4 5 6 7 8 9 10; do lpstat -r 2>/dev/null | grep -q "is running" && break; sleep 1; done
fi
# The queue hands the PostScript to cups-pdf as it comes: Mono lays a landscape page out itself and also
# asks CUPS to turn it ("landscape"), which cut off the right part of every page after the first.
sed 's|^\*% cupsFilter:.*|*cupsFilter: "application/postscript 0 -"|' /usr/share/ppd/cups-pdf/CUPS-PDF_opt.ppd >/tmp/PDF.ppd
lpadmin -p PDF -E -v cups-pdf:/ -P /tmp/PDF.ppd
cupsenable PDF; cupsaccept PDF
sed -n 's/^Out //p' /etc/cups/cups-pdf.conf | sed "s|\${HOME}|$HOME|"
