#!/usr/bin/env bash
# Builds the launcher, the stand-ins and the tests, starts the stand-ins and runs every test
# under Mono with a display. Ends with "N passed, F failed"; exits non-zero on a failure.
set -u
cd "$(dirname "$0")/.."
# -noreset: Mono opens the display twice in a row, and an X server that resets when its last client
# leaves refuses, now and then, the second connection ("Could not open display").
[ -n "${DISPLAY:-}" ] || exec xvfb-run -a -s "-noreset -screen 0 1600x1000x24" bash "$0" "$@"
export MONO_IOMAP=all TMPDIR=/tmp LAUNCHER_DATA=/tmp/launcher-data.json
bash stubs/setup.sh >/tmp/launcher-setup.log 2>&1 || { cat /tmp/launcher-setup.log; exit 1; }
dotnet build stubs/H1Z1/H1Z1.vbproj -nologo -v q >/tmp/launcher-build.log 2>&1 || { grep -E "error" /tmp/launcher-build.log | sort -u; exit 1; }
dotnet build tests/LauncherTests.vbproj -nologo -v q >/tmp/launcher-build.log 2>&1 || { grep -E "error" /tmp/launcher-build.log | sort -u; exit 1; }
cp stubs/Server/data.json "$LAUNCHER_DATA"
mono stubs/Server/bin/Debug/net48/Server.exe "$LAUNCHER_DATA" >/tmp/launcher-server.log 2>&1 &
server=$!
sleep 2
rm -f /tmp/launcher-tests*.xml
# The launcher saves My.Settings; under the runner they are kept per user: each run starts from the defaults.
rm -rf "$HOME/.local/share/.NET Foundation"/xunit.console.exe_*
runner=$(find ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net48 -name xunit.console.exe | head -1)
# Mono can hang at exit while the launcher's looping music plays: the results file marks the end.
# A run that gives no results within 20 minutes (a full run takes about 5) is stopped.
run_tests() {
  mono "$runner" tests/bin/Debug/net48/LauncherTests.dll -noshadow -noappdomain -parallel none -verbose "$1" Ends=Application -xml "$2" &
  local pid=$! end=$((SECONDS + 1200))
  while kill -0 $pid 2>/dev/null && [ ! -s "$2" ] && [ $SECONDS -lt $end ]; do sleep 1; done
  sleep 5; kill $pid 2>/dev/null; wait $pid 2>/dev/null
}
# Declining the terms ends the process's message loop (and Mono's async continuations with it), so
# that test runs in a process of its own.
# A runner that dies without results (as on "Could not open display" from a display that resets) or
# (seen once) one where no HTTPS request reaches the web stand-in and a sign-in dialog waits for ever
# is started once more.
for trait in "-notrait /tmp/launcher-tests.xml" "-trait /tmp/launcher-tests-exit.xml"; do
  run_tests $trait
  if [ ! -s "${trait#* }" ] || grep -q "Could not open display" "${trait#* }"; then
    cp stubs/Server/data.json "$LAUNCHER_DATA"; rm -f "${trait#* }"
    run_tests $trait
  fi
done
kill "$server" 2>/dev/null
python3 - <<'PY'
import sys, xml.etree.ElementTree as ET
try:
    runs = [ET.parse(f).getroot().find('assembly') for f in ('/tmp/launcher-tests.xml', '/tmp/launcher-tests-exit.xml')]
    failed = sum(int(a.get('failed')) + int(a.get('errors', 0)) for a in runs)
    print(f"{sum(int(a.get('passed')) for a in runs)} passed, {failed} failed")
except Exception:
    failed = 1
    print("0 passed, 1 failed")
sys.exit(1 if failed else 0)
PY
