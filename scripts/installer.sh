#!/usr/bin/env bash
# Installe depuis les paquets Debian tout ce que la construction, le programme et les tests
# demandent : Mono et Windows Forms, Xvfb et xdotool, gcc et Xlib (remplaçant des DLL Windows),
# chromium (pages Internet), CUPS et l'imprimante PDF, le serveur FTP, ImageMagick, openssl et le
# magasin de certificats de Mono (mise à jour en https).
set -euo pipefail
export DEBIAN_FRONTEND=noninteractive
apt-get update -qq
apt-get install -y -qq mono-runtime mono-devel libmono-system-windows-forms4.0-cil xvfb xdotool x11-apps xterm \
  imagemagick gcc libx11-dev libxres-dev libxi-dev chromium cups printer-driver-cups-pdf python3-pyftpdlib trayer \
  openssl ca-certificates-mono > /dev/null
