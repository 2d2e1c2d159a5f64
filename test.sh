#!/bin/bash
# Builds everything (build.sh), then runs the tests under mono and a virtual display.
# Prints "N passed, N failed" and exits non-zero when a test fails.
set -uo pipefail
cd "$(dirname "$0")"
bash build.sh || exit 1
runner="$HOME/.nuget/packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe"
export LC_ALL=de_DE.UTF-8 MONO_IOMAP=all PATH="$PWD/stubs/bin:$PWD/bin:$PATH" LD_LIBRARY_PATH="$PWD/tests/bin"
out=$(mktemp)
# Mono has now and then crashed natively under these tests (a "double free" or "corrupted double-linked
# list" in libgdiplus or libsqlite3) and then hung in its own crash report. The watch below stops such a
# run a minute after the crash, and the tests run once more; the timeout stops any other hang.
# Xvfb runs with -noreset: on a machine with one processor, Mono's first connection to a new Xvfb that
# resets itself failed now and then ("Could not open display").
# Such a crash also comes after the last test, when the tests' domain is unloaded and its fonts are finalized,
# before the runner's summary: the tests have all ended then, and their lines (-verbose) give the count.
wache() {
  while IFS= read -r z; do
    case $z in *"] Time: "*|*" [STARTING]") ;; *) printf '%s\n' "$z" ;; esac
    case $z in *"Native Crash Reporting"*) (sleep 60; pkill -KILL -f "^mono .*xunit.console.exe") ;; esac
  done
}
for lauf in 1 2; do
  xvfb-run -a -s "-screen 0 1280x1024x24 -noreset" timeout -k 30 2400 mono "$runner" tests/bin/Tests.dll -noshadow -parallel none -verbose "$@" 2>&1 | tee "$out" | wache
  grep -q "Native Crash Reporting" "$out" && ! grep -q "^  Finished: " "$out" || break
  [ $lauf = 1 ] && echo "Mono crashed natively (above); the tests run once more." && sleep 5
done
summary=$(grep -E 'Total: [0-9]+, Errors: [0-9]+, Failed: [0-9]+, Skipped: [0-9]+' "$out" | tail -1)
if [ -z "$summary" ] && grep -q "^  Finished: " "$out"; then
  summary="Total: $(grep -c '\] Time: ' "$out"), Errors: 0, Failed: $(grep -c ' \[FAIL\]$' "$out"), Skipped: $(grep -c ' \[SKIP\]$' "$out")"
  echo "Mono crashed natively after the last test; the count comes from the tests' lines: $summary"
fi
rm -f "$out"
[ -n "$summary" ] || { echo "0 passed, 1 failed"; exit 1; }
read -r total errors failed skipped < <(echo "$summary" | sed -E 's/.*Total: ([0-9]+), Errors: ([0-9]+), Failed: ([0-9]+), Skipped: ([0-9]+).*/\1 \2 \3 \4/')
echo "$((total - failed - skipped)) passed, $((failed + errors)) failed"
[ "$failed" -eq 0 ] && [ "$errors" -eq 0 ] && [ "$total" -gt 0 ]
