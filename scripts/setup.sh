#!/usr/bin/env bash
# Installs the Debian packages Fennedex needs here (Mono, Xvfb, MariaDB, CUPS-PDF, dcmtk, Tesseract, xdg-utils)
# and the French locale its users run it in.
pkgs="mono-complete xvfb xauth mariadb-server cups printer-driver-cups-pdf dcmtk libtesseract5 liblept5 tesseract-ocr-ara poppler-utils tesseract-ocr fonts-liberation fonts-dejavu-core xdg-utils locales"
missing=$(for p in $pkgs; do dpkg -s $p >/dev/null 2>&1 || echo $p; done)
if [ -n "$missing" ]; then
  apt-get update -qq && DEBIAN_FRONTEND=noninteractive apt-get install -y -qq $missing || exit 1
fi
# fr_FR.UTF-8 : sans elle, Mono lancé avec LANG=fr_FR.UTF-8 lit et écrit le texte en ASCII
locale -a | grep -qx 'fr_FR.utf8' || localedef -i fr_FR -f UTF-8 fr_FR.UTF-8
