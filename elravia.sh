#!/bin/bash
# Starts elraVia: PostgreSQL and the SQL Server stand-in (stubs/SqlServer/start.sh), builds the
# program and runs it under Mono (under xvfb-run when there is no display).
set -euo pipefail
cd "$(dirname "$0")"
export LANG=es_MX.UTF-8
bash stubs/SqlServer/start.sh
dotnet build src/elraVia.vbproj -c Release -nologo -v q
cd src/bin/Release
export MONO_IOMAP=all
if [ -n "${DISPLAY:-}" ]; then exec mono elraVia.exe; else exec xvfb-run -a -s "-screen 0 1280x1024x24" mono elraVia.exe; fi
