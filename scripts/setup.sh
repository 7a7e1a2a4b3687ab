#!/usr/bin/env bash
# Installs the Debian packages Fennedex needs here (Mono, Xvfb, MariaDB, CUPS-PDF, dcmtk, Tesseract).
pkgs="mono-complete xvfb xauth mariadb-server cups printer-driver-cups-pdf dcmtk libtesseract5 liblept5 tesseract-ocr-ara poppler-utils tesseract-ocr fonts-liberation fonts-dejavu-core"
missing=$(for p in $pkgs; do dpkg -s $p >/dev/null 2>&1 || echo $p; done)
[ -z "$missing" ] && exit 0
apt-get update -qq && DEBIAN_FRONTEND=noninteractive apt-get install -y -qq $missing
