#!/bin/bash
# Builds everything, serves the site on a port of its own (TEST_PORT, 8090 by default) and runs the tests against it.
set -euo pipefail
cd "$(dirname "$0")"
export PORT=${TEST_PORT:-8090}
# No build servers outlive the run.
export MSBUILDDISABLENODEREUSE=1 DOTNET_CLI_USE_MSBUILD_SERVER=0 UseSharedCompilation=false
mkdir -p run
./start.sh > run/test-site.log 2>&1 &
site=$!
trap 'kill $site 2>/dev/null; wait $site' EXIT
dotnet build tests/Tests.vbproj -nologo -v:q
for i in $(seq 300); do
    curl -sf -o /dev/null "http://127.0.0.1:$PORT/Login.aspx" && break
    kill -0 $site 2>/dev/null || { cat run/test-site.log; exit 1; }
    sleep 1
done
SITE_URL=http://127.0.0.1:$PORT dotnet test tests/Tests.vbproj --no-build -nologo
