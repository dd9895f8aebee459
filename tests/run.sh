#!/usr/bin/env bash
# Builds the launcher, the stand-ins and the tests, starts the stand-ins and runs every test
# under Mono with a display. Ends with "N passed, F failed"; exits non-zero on a failure.
set -u
cd "$(dirname "$0")/.."
export MONO_IOMAP=all TMPDIR=/tmp LAUNCHER_DATA=/tmp/launcher-data.json
[ -f stubs/setup.sh ] && { bash stubs/setup.sh >/tmp/launcher-setup.log 2>&1 || { cat /tmp/launcher-setup.log; exit 1; }; }
dotnet build stubs/H1Z1/H1Z1.vbproj -nologo -v q >/tmp/launcher-build.log 2>&1 || { grep -E "error" /tmp/launcher-build.log | sort -u; exit 1; }
dotnet build tests/LauncherTests.vbproj -nologo -v q >/tmp/launcher-build.log 2>&1 || { grep -E "error" /tmp/launcher-build.log | sort -u; exit 1; }
if [ -z "${DISPLAY:-}" ]; then
  Xvfb :77 -screen 0 1600x1000x24 >/dev/null 2>&1 &
  xvfb=$!
  export DISPLAY=:77
  sleep 1
fi
server=""
if [ -f stubs/Server/bin/Debug/net48/Server.exe ]; then
  cp stubs/Server/data.json "$LAUNCHER_DATA"
  mono stubs/Server/bin/Debug/net48/Server.exe "$LAUNCHER_DATA" >/tmp/launcher-server.log 2>&1 &
  server=$!
  sleep 2
fi
runner=$(find ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net48 -name xunit.console.exe | head -1)
mono "$runner" tests/bin/Debug/net48/LauncherTests.dll -noshadow -noappdomain -parallel none -verbose -xml /tmp/launcher-tests.xml
code=$?
[ -n "$server" ] && kill "$server" 2>/dev/null
[ -n "${xvfb:-}" ] && kill "$xvfb" 2>/dev/null
python3 - <<'PY'
import xml.etree.ElementTree as ET
try:
    a = ET.parse('/tmp/launcher-tests.xml').getroot().find('assembly')
    print(f"{int(a.get('passed'))} passed, {int(a.get('failed')) + int(a.get('errors', 0))} failed")
except Exception:
    print("0 passed, 1 failed")
PY
exit $code
