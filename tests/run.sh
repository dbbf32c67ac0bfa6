#!/usr/bin/env bash
# Builds the program, the engine stand-in and the tests, then runs the tests one after another
# under Xvfb in the install folder (src/bin/Debug), and prints how many passed and failed.
# Mono's libgdiplus now and then aborts the whole process (a double free in GdipDeleteRegion):
# a run that ends without the runner's summary is run once more.
set -u
cd "$(dirname "$0")/.."
dotnet build tests/SEInterface.Tests/SEInterface.Tests.vbproj -nologo -v q || exit 1
packages=$(dotnet nuget locals global-packages -l | sed 's/^global-packages: //')
cd src/bin/Debug
here=$(pwd -P)
for attempt in 1 2; do
  before=" $(pgrep -f 'levolver\.exe' | tr '\n' ' ')"
  MONO_IOMAP=all timeout -k 10 900 xvfb-run -a -s "-screen 0 1280x1024x24" \
    mono "$packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe" SEInterface.Tests.dll \
    -parallel none -noshadow -verbose > test-output.txt 2>&1
  status=$?
  # The engine stand-ins that this run started and left (in this folder, not there before it).
  for pid in $(pgrep -f 'levolver\.exe'); do
    [[ $before != *" $pid "* && $(readlink "/proc/$pid/cwd") == "$here" ]] && kill "$pid" 2> /dev/null
  done
  grep -Eq 'Total: [0-9]+, Errors' test-output.txt && break
  echo "test run $attempt ended without a summary (exit $status):"
  grep -E 'Native Crash|Got a SIG|double free' test-output.txt | head -n 3
done
grep -E '\[(FAIL|FINISHED)\]|^ +(Assert|Expected|Actual|String|Not found)|Total:' test-output.txt
summary=$(grep -Eo 'Total: [0-9]+, Errors: [0-9]+, Failed: [0-9]+' test-output.txt | tail -n 1)
read -r total errors failed < <(echo "$summary" | grep -Eo '[0-9]+' | tr '\n' ' ')
echo "$((${total:-0} - ${errors:-0} - ${failed:-0})) passed, $((${errors:-0} + ${failed:-0})) failed"
[ -n "$summary" ] && exit "$status"
exit 1
