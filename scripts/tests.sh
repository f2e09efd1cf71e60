#!/usr/bin/env bash
# Installe ce qui manque, construit, démarre l'écran virtuel et les serveurs des tests (FTP,
# mise à jour, imprimante PDF) puis lance les tests.
set -euo pipefail
cd "$(dirname "$0")/.."
dpkg -s mono-devel xvfb chromium cups printer-driver-cups-pdf python3-pyftpdlib libx11-dev libxres-dev libxi-dev openssl ca-certificates-mono > /dev/null 2>&1 || bash scripts/installer.sh
dotnet build tests/SnapExpress.Tests.vbproj
bash scripts/imprimante.sh

export DISPLAY=:97 MONO_IOMAP=all FTP_DOSSIER=$(mktemp -d)
# Réglages des tests à part (XDG_CONFIG_HOME) : Mono y fait confiance au certificat, fait ici, du
# remplaçant du serveur de mise à jour, que le programme joint en https
export XDG_CONFIG_HOME=$(mktemp -d)
openssl req -x509 -newkey rsa:2048 -nodes -days 2 -subj /CN=www.galrimex.com -addext subjectAltName=DNS:www.galrimex.com \
  -keyout "$XDG_CONFIG_HOME/cle.pem" -out "$XDG_CONFIG_HOME/certificat.pem" 2> /dev/null
openssl pkcs12 -export -in "$XDG_CONFIG_HOME/certificat.pem" -inkey "$XDG_CONFIG_HOME/cle.pem" -out "$XDG_CONFIG_HOME/certificat.pfx" -passout pass: \
  -keypbe PBE-SHA1-3DES -certpbe PBE-SHA1-3DES -macalg sha1
cert-sync --quiet --user "$XDG_CONFIG_HOME/certificat.pem"
# Un écran :97 resté d'une exécution précédente est arrêté, ou son verrou effacé
if [ -f /tmp/.X97-lock ]; then kill "$(tr -d ' ' < /tmp/.X97-lock)" 2> /dev/null || true; sleep 1; fi
rm -f /tmp/.X97-lock /tmp/.X11-unix/X97
Xvfb :97 -screen 0 1280x800x24 > /dev/null 2>&1 &
XVFB=$!
/usr/bin/python3 -m pyftpdlib -i 127.0.0.1 -p 2121 -w -d "$FTP_DOSSIER" -u snap -P express > /dev/null 2>&1 &
FTP=$!
mono stubs/LiveUpdate/bin/Debug/net48/LiveUpdate.exe 8109 99.0 "$XDG_CONFIG_HOME/certificat.pfx" > /dev/null &
MAJ=$!
trap 'kill $XVFB $FTP $MAJ 2> /dev/null || true' EXIT
sleep 2

# Le programme joint le serveur de mise à jour par le mandataire http_proxy
http_proxy=http://127.0.0.1:8109 no_proxy=127.0.0.1,localhost timeout 1800 dotnet test tests/SnapExpress.Tests.vbproj --no-build --logger "console;verbosity=normal"
