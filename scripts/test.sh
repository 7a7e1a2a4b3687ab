#!/usr/bin/env bash
# Builds everything, starts the stand-ins on a fresh database and runs the tests under Mono and Xvfb.
root=$(cd "$(dirname "$0")/.." && pwd)
cd "$root"
bash scripts/build.sh || { echo "0 passed, 1 failed"; exit 1; }
bash scripts/services.sh fresh
export MONO_IOMAP=all PATH="$root/stubs/adb:$PATH" ADB_LOG="$root/run/adb.log"
runner=$(ls ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net472/xunit.console.exe)
mkdir -p run
cd build/tests
timeout 3000 xvfb-run -a -s "-screen 0 1600x1000x24" mono "$runner" Fennedex.Tests.dll -parallel none -noshadow 2>&1 | tee "$root/run/tests.log"
total=$(grep -oE 'Total: [0-9]+' "$root/run/tests.log" | tail -1 | grep -oE '[0-9]+')
failed=$(grep -oE 'Failed: [0-9]+' "$root/run/tests.log" | tail -1 | grep -oE '[0-9]+')
errors=$(grep -oE 'Errors: [0-9]+' "$root/run/tests.log" | tail -1 | grep -oE '[0-9]+')
total=${total:-0}; failed=$(( ${failed:-1} + ${errors:-0} ))
echo "$(( total - ${failed} < 0 ? 0 : total - failed )) passed, $failed failed"
[ "$failed" = 0 ] && [ "$total" -gt 0 ]
