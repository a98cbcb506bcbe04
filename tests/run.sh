#!/bin/bash
# Builds the program and its tests, runs them under Mono and Xvfb (NUnit console) and prints
# "N passed, N failed". Optional argument: an NUnit --where expression (e.g. "class =~ Polizas").
# The database and the SQL Server stand-in must be running (stubs/SqlServer/start.sh).
set -uo pipefail
cd "$(dirname "$0")/.."
export LANG=es_MX.UTF-8
dotnet build tests/elraVia.Tests.vbproj -c Release -nologo -v q || { echo "0 passed, 1 failed"; exit 1; }
# The web hosts the code names answer from stubs/WebServer (as in elravia.sh) while the tests run.
dotnet build stubs/WebServer/WebServer.vbproj -c Release -nologo -v q >/dev/null
dotnet stubs/WebServer/bin/Release/net10.0/WebServer.dll 8088 stubs/WebServer/files >/tmp/elravia-web-tests.log 2>&1 &
WEB=$!
RUNNER=$(ls -d ${NUGET_PACKAGES:-$HOME/.nuget/packages}/nunit.consolerunner/3.16.3/tools/nunit3-console.exe)
RESULT=$(mktemp -d)/TestResult.xml
WHERE=()
[ -n "${1:-}" ] && WHERE=(--where "$1")
MONO_IOMAP=all xvfb-run -a -s "-screen 0 1280x1024x24" mono "$RUNNER" tests/bin/Release/elraVia.Tests.dll \
    --inprocess --noheader --result="$RESULT" "${WHERE[@]}" | grep -vE "^\s*$"
kill $WEB 2>/dev/null
python3 - "$RESULT" <<'PY'
import sys, xml.etree.ElementTree as ET
try:
    r = ET.parse(sys.argv[1]).getroot()
    p, f = int(r.get('passed', 0)), int(r.get('failed', 0))
except Exception:
    p, f = 0, 1
print(f"{p} passed, {f} failed")
sys.exit(1 if f or not p else 0)
PY
