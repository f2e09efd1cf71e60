#!/usr/bin/env bash
# Installe ce qui manque, construit, démarre l'écran virtuel et les serveurs des tests (FTP,
# mise à jour, imprimante PDF) puis lance les tests.
set -euo pipefail
cd "$(dirname "$0")/.."
dpkg -s mono-devel xvfb chromium cups printer-driver-cups-pdf python3-pyftpdlib libx11-dev libxres-dev libxi-dev > /dev/null 2>&1 || bash scripts/installer.sh
dotnet build tests/SnapExpress.Tests.vbproj
bash scripts/imprimante.sh

export DISPLAY=:97 MONO_IOMAP=all FTP_DOSSIER=$(mktemp -d)
# Un écran :97 resté d'une exécution précédente est arrêté, ou son verrou effacé
if [ -f /tmp/.X97-lock ]; then kill "$(tr -d ' ' < /tmp/.X97-lock)" 2> /dev/null || true; sleep 1; fi
rm -f /tmp/.X97-lock /tmp/.X11-unix/X97
Xvfb :97 -screen 0 1280x800x24 > /dev/null 2>&1 &
XVFB=$!
/usr/bin/python3 -m pyftpdlib -i 127.0.0.1 -p 2121 -w -d "$FTP_DOSSIER" -u snap -P express > /dev/null 2>&1 &
FTP=$!
mono stubs/LiveUpdate/bin/Debug/net48/LiveUpdate.exe 8109 99.0 > /dev/null &
MAJ=$!
trap 'kill $XVFB $FTP $MAJ 2> /dev/null || true' EXIT
sleep 2
# La question de mise à jour au démarrage a son propre test : le témoin des 5 heures est rafraîchi
find ~/.config -name LiveUpdate-109 -exec touch {} + 2> /dev/null || true

# Le programme joint le serveur de mise à jour par le mandataire http_proxy
http_proxy=http://127.0.0.1:8109 no_proxy=127.0.0.1,localhost timeout 1800 dotnet test tests/SnapExpress.Tests.vbproj --no-build --logger "console;verbosity=normal"
