#!/usr/bin/env bash
# Installs what a new Debian machine lacks, builds every part and runs all tests under Mono and Xvfb.
set -euo pipefail
cd "$(dirname "$0")"
need=()
command -v mono >/dev/null || need+=(mono-complete)
command -v xvfb-run >/dev/null || need+=(xvfb xauth)
[ -e /usr/lib/libgdiplus.so ] || [ -e /usr/lib/libgdiplus.so.0 ] || need+=(libgdiplus)
ls /usr/lib/*/libsqlite3.so.0 >/dev/null 2>&1 || need+=(libsqlite3-0)
command -v sqlite3 >/dev/null || need+=(sqlite3)
command -v xdotool >/dev/null || need+=(xdotool)
if [ ${#need[@]} -gt 0 ]; then
  apt-get update -q
  DEBIAN_FRONTEND=noninteractive apt-get install -y -q "${need[@]}"
fi
export MONO_IOMAP=all
dotnet build Payroll.slnx
log=$(mktemp)
status=0
# -noreset: the display would otherwise restart whenever its last client leaves and refuse
# anything that connects meanwhile (the tests start and end programs one after another).
xvfb-run -a -s "-screen 0 1280x1024x24 -noreset" dotnet test Payroll.slnx --no-build 2>&1 | tee "$log" || status=$?
# One plain closing line for all test projects.
passed=$(grep -o 'Passed: *[0-9]*' "$log" | awk '{s+=$2} END {print s+0}')
failed=$(grep -o 'Failed: *[0-9]*' "$log" | awk '{s+=$2} END {print s+0}')
echo "$passed passed, $failed failed"
exit $status
