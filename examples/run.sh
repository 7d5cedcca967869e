#!/usr/bin/env bash
# The README's example command: builds the libraries' example (examples/SettingsExample.vbproj), starts the
# SQL Server stand-in on loopback with db/ applied, and runs the example under Mono. In the connect dialog press
# "..." and "Nový": a file name, server 127.0.0.1,<port printed below>, database IXLEZA, login sa / sa,
# timeout 30, "Uložit", "Zavřít"; pick the file and press OK; then log in as admin / admin. The main window
# opens the settings tree, the personal settings and the password change.
set -euo pipefail
cd "$(dirname "$0")/.."
export LANG=cs_CZ.UTF-8 MONO_IOMAP=all DOTNET_CLI_UI_LANGUAGE=en DOTNET_NOLOGO=1
dotnet build examples/SettingsExample.vbproj
dotnet build stubs/SqlServer/SqlServer.vbproj
dotnet build stubs/ProjectWS/ProjectWS.vbproj
dotnet build stubs/CnbRates/CnbRates.vbproj
dotnet build stubs/TecDoc/TecDoc.vbproj
source stubs/servers.sh
work=$(mktemp -d)
trap 'stop_servers; rm -rf "$work"' EXIT
start_servers "$work" "${EXAMPLE_SQL_PORT:-14340}" "${EXAMPLE_PWS_PORT:-18741}"
echo "SQL Server stand-in: $IXLEZA_SQL  database: $IXLEZA_SQL_DB  login: sa / sa  ERP user: admin / admin"
exe=$(dotnet msbuild examples/SettingsExample.vbproj -getProperty:TargetPath)
if [ -n "${DISPLAY:-}" ]; then mono "$exe"; else xvfb-run -a mono "$exe"; fi
