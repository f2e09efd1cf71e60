#!/usr/bin/env bash
# Construit et démarre Snap Express depuis le dossier de l'exécutable (les plugins y sont lancés
# par un chemin relatif) ; sans écran, sous un Xvfb :99 de 1280 x 800.
set -euo pipefail
cd "$(dirname "$0")/.."
dotnet build src/SnapExpress.vbproj -v q -nologo
if [ -z "${DISPLAY:-}" ]; then
  Xvfb :99 -screen 0 1280x800x24 > /dev/null 2>&1 &
  export DISPLAY=:99
  sleep 1
fi
cd src/bin/Debug/net48
MONO_IOMAP=all exec mono SnapExpress.exe
