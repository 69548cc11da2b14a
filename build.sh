#!/usr/bin/env bash
# Installe ce qui manque, construit toute la solution et passe tous les tests sous Mono.
set -euo pipefail
cd "$(dirname "$0")"
export MONO_IOMAP=all DOTNET_CLI_TELEMETRY_OPTOUT=1 DOTNET_NOLOGO=1

paquets="mono-complete xvfb xauth libgdiplus gcc libc6-dev libx11-dev"
manque=""
for p in $paquets; do dpkg -s "$p" >/dev/null 2>&1 || manque="$manque $p"; done
if [ -n "$manque" ]; then
  apt-get update
  DEBIAN_FRONTEND=noninteractive apt-get install -y $manque
fi

# GetKeyState de user32.dll pour Licence (007) : petite bibliothèque native lue par le dllmap de Licence.exe.config.
mkdir -p 007_Licence/native/bin
gcc -shared -fPIC -o 007_Licence/native/bin/libuser32.so 007_Licence/native/user32.c -lX11

dotnet build BackEnd.sln
journal=$(mktemp)
set +e
# -noreset : le serveur X ne se réinitialise pas quand un projet de tests ferme la dernière connexion.
xvfb-run -a -s "-screen 0 1280x1024x24 -noreset" dotnet test BackEnd.sln --no-build 2>&1 | tee "$journal"
code=${PIPESTATUS[0]}
set -e
awk '/^(Passed|Failed)!/ { gsub(/,/, ""); for (i = 1; i <= NF; i++) { if ($i == "Passed:") p += $(i+1); if ($i == "Failed:") f += $(i+1) } }
     END { printf "%d passed, %d failed\n", p, f }' "$journal"
rm -f "$journal"
exit "$code"
