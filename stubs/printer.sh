#!/bin/sh
#--- Stand-in for the printer: Debian's CUPS with the cups-pdf PDF printer (packages cups and
#--- printer-driver-cups-pdf), on this machine only. Starts cupsd if it is not running, adds the
#--- queue "PDF" once and makes it the default printer. A printed job lands as a PDF in
#--- $HOME/PDF of the user that prints (cups-pdf's "Out ${HOME}/PDF").
lpstat -r 2>/dev/null | grep -q "is running" || { mkdir -p /run/cups && cupsd && sleep 1; }
lpstat -p PDF >/dev/null 2>&1 || lpadmin -p PDF -E -v cups-pdf:/ -m lsb/usr/cups-pdf/CUPS-PDF_opt.ppd 2>/dev/null
lpadmin -d PDF
