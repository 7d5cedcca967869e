#!/usr/bin/env bash
# Starts the program: builds, starts the stand-in servers (database kept in ./run/), runs 005 under Mono.
set -euo pipefail
cd "$(dirname "$0")"
export LANG=cs_CZ.UTF-8 MONO_IOMAP=all DOTNET_CLI_UI_LANGUAGE=en DOTNET_NOLOGO=1
dotnet build IxleZa.sln
source stubs/servers.sh
trap stop_servers EXIT
start_servers "$PWD/run" "${SQL_PORT:-1433}" "${PWS_PORT:-8731}"
exe=$(target_path 005_IxleZaProject/src/IxleZaProject.vbproj)
if [ -n "${DISPLAY:-}" ]; then mono "$exe"; else xvfb-run -a mono "$exe"; fi
