#!/usr/bin/env bash
# Builds the site and its tests, starts the site as start.sh does on its own port (8081), runs the
# tests against it under mono, and stops it again.
set -euo pipefail
cd "$(dirname "$0")"
dotnet build src/App.vbproj
dotnet build tests/Tests.vbproj
port=8081
setsid ./start.sh $port > tests/bin/site.log 2>&1 &
site=$!
trap 'kill -- -$site 2>/dev/null || true' EXIT
for _ in $(seq 120); do
  curl -sf -o /dev/null "http://127.0.0.1:$port/Login.aspx" && break
  sleep 1
done
SITE_URL=http://127.0.0.1:$port mono "$(dotnet nuget locals global-packages -l | sed 's/^global-packages: //')"xunit.runner.console/2.9.3/tools/net48/xunit.console.exe tests/bin/Tests.dll
