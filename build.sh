#!/usr/bin/env bash
# Installe ce qui manque, construit toute la solution et passe tous les tests sous Mono.
set -euo pipefail
cd "$(dirname "$0")"
export MONO_IOMAP=all DOTNET_CLI_TELEMETRY_OPTOUT=1 DOTNET_NOLOGO=1

paquets="mono-complete xvfb xauth libgdiplus"
manque=""
for p in $paquets; do dpkg -s "$p" >/dev/null 2>&1 || manque="$manque $p"; done
if [ -n "$manque" ]; then
  apt-get update
  DEBIAN_FRONTEND=noninteractive apt-get install -y $manque
fi

dotnet build BackEnd.sln
journal=$(mktemp)
set +e
xvfb-run -a dotnet test BackEnd.sln --no-build 2>&1 | tee "$journal"
code=${PIPESTATUS[0]}
set -e
awk '/^(Passed|Failed)!/ { gsub(/,/, ""); for (i = 1; i <= NF; i++) { if ($i == "Passed:") p += $(i+1); if ($i == "Failed:") f += $(i+1) } }
     END { printf "%d passed, %d failed\n", p, f }' "$journal"
rm -f "$journal"
exit "$code"
