#!/usr/bin/env bash
# The README's test command: builds the solution, starts the stand-in servers on loopback, runs the tests
# under Mono and Xvfb, and stops the servers.
set -euo pipefail
cd "$(dirname "$0")/.."
export LANG=cs_CZ.UTF-8 MONO_IOMAP=all DOTNET_CLI_UI_LANGUAGE=en DOTNET_NOLOGO=1
dotnet build IxleZa.sln
source stubs/servers.sh
work=$(mktemp -d)
trap 'stop_servers; rm -rf "$work"' EXIT
start_servers "$work" "${TEST_SQL_PORT:-14330}" "${TEST_PWS_PORT:-18731}"
out="$work/test.log"
set +e
xvfb-run -a dotnet test tests/Tests.vbproj --no-build 2>&1 | tee "$out"
rc=${PIPESTATUS[0]}
set -e
sed -nE 's/.*Failed: *([0-9]+), Passed: *([0-9]+), Skipped: *([0-9]+).*/\2 passed, \1 failed, \3 skipped/p' "$out" | tail -1
exit $rc
