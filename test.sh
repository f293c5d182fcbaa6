#!/bin/bash
# Builds both programs and the tests, starts the stand-ins (stubs/start.sh) and runs the tests under Mono and Xvfb.
set -o pipefail
cd "$(dirname "$0")"
need=""
for p in mono-complete xvfb xauth mariadb-server curl; do dpkg -s $p >/dev/null 2>&1 || need="$need $p"; done
if [ -n "$need" ]; then
  export DEBIAN_FRONTEND=noninteractive
  apt-get update -qq && apt-get install -y -qq $need >/dev/null || exit 1
fi
dotnet build tests/SugarRemote.Tests/SugarRemote.Tests.vbproj -nologo -v q -clp:NoSummary || exit 1
RUNNER=$(find ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net48 -name xunit.console.exe | head -1)
# The tests get a home of their own, so that their Settings.ini and logs start fresh each run.
export NUGET_PACKAGES=${NUGET_PACKAGES:-$HOME/.nuget/packages} DOTNET_CLI_HOME=${DOTNET_CLI_HOME:-$HOME}
export HOME=$PWD/bin/testhome MONO_IOMAP=all TEMP=${TEMP:-${TMPDIR:-/tmp}}
rm -rf "$HOME" && mkdir -p "$HOME"
bash stubs/start.sh || exit 1
# A virtual screen of the tests' own, on the first free display number.
N=90; while [ -e /tmp/.X$N-lock ] || [ -e /tmp/.X11-unix/X$N ]; do N=$((N+1)); done
Xvfb :$N -screen 0 1600x1200x24 -nolisten tcp >/dev/null 2>&1 & XPID=$!
for i in $(seq 100); do [ -e /tmp/.X11-unix/X$N ] && break; sleep 0.1; done
LOG=bin/tests/run.log
DISPLAY=:$N timeout 1800 mono "$RUNNER" bin/tests/SugarRemote.Tests.dll -noshadow -parallel none -verbose >$LOG 2>&1 & RPID=$!
# Mono can hang unloading the tests' domain after the last test: a minute after "Finished:" it is stopped.
while kill -0 $RPID 2>/dev/null && ! grep -q "^  Finished:" $LOG; do sleep 2; done
for i in $(seq 60); do kill -0 $RPID 2>/dev/null || break; sleep 1; done
pkill -KILL -P $RPID 2>/dev/null; wait $RPID 2>/dev/null
kill $XPID
bash stubs/start.sh stop >/dev/null
cat $LOG
FAILED=$(grep -c '\[FAIL\]$' $LOG); RAN=$(grep -c '\[FINISHED\]' $LOG)
grep -q "^  Finished:" $LOG || FAILED=$((FAILED+1))
echo "$((RAN-FAILED)) passed, $FAILED failed"
[ "$FAILED" = 0 ] && [ "$RAN" -gt 0 ]
