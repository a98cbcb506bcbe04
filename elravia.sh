#!/bin/bash
# Starts elraVia: PostgreSQL and the SQL Server stand-in (stubs/SqlServer/start.sh), builds the
# program and runs it under Mono (under xvfb-run when there is no display).
set -euo pipefail
cd "$(dirname "$0")"
export LANG=es_MX.UTF-8
bash stubs/SqlServer/start.sh
# The web hosts the code names (updates, reports pages) answer from stubs/WebServer through the proxy in app.config.
dotnet build stubs/WebServer/WebServer.vbproj -c Release -nologo -v q
(dotnet stubs/WebServer/bin/Release/net10.0/WebServer.dll 8088 stubs/WebServer/files > /tmp/elravia-web.log 2>&1 &)
dotnet build src/elraVia.vbproj -c Release -nologo -v q
cd src/bin/Release && mkdir -p reportes  # the reports folder and source of the settings (RutaReportes, RutaReportesOrigen)
export MONO_IOMAP=all
# Without a display: Xvfb with a window manager (openbox), so the main window can maximize.
if [ -n "${DISPLAY:-}" ]; then exec mono elraVia.exe; else exec xvfb-run -a -s "-screen 0 1920x1440x24" sh -c 'openbox & exec mono elraVia.exe'; fi
