#!/usr/bin/env bash
# Builds TransSim and its tests, runs the tests under Mono and ends with the line "N passed, N failed".
set -u
cd "$(dirname "$0")"
dotnet build tests/TransSim.Tests -nologo -v q || { echo "0 passed, 1 failed"; exit 1; }
export MONO_IOMAP=all
if [ -z "${DISPLAY:-}" ]; then
  Xvfb :97 -screen 0 1280x1024x24 >/dev/null 2>&1 &
  xvfb=$!
  export DISPLAY=:97
  sleep 1
fi
out="$PWD/tests/TransSim.Tests/bin/Debug/net48"
mono ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe "$out/TransSim.Tests.dll" -noshadow -parallel none 2>&1 | tee /tmp/transsim-tests.log
[ -n "${xvfb:-}" ] && kill "$xvfb" 2>/dev/null
line=$(grep -E "Total: [0-9]+" /tmp/transsim-tests.log | tail -1)
total=$(echo "$line" | sed -E 's/.*Total: ([0-9]+).*/\1/')
failed=$(echo "$line" | sed -E 's/.*Failed: ([0-9]+).*/\1/')
errors=$(echo "$line" | sed -E 's/.*Errors: ([0-9]+).*/\1/')
skipped=$(echo "$line" | sed -E 's/.*Skipped: ([0-9]+).*/\1/')
if [ -z "$line" ]; then total=0; failed=1; errors=0; skipped=0; fi
failed=$((failed + errors))
echo "$((total - failed - skipped)) passed, $failed failed"
[ "$failed" -eq 0 ] && [ "$total" -gt 0 ]
