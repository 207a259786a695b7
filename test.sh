#!/bin/bash
# Builds the program and its tests, then runs every test under Xvfb with Mono.
set -euo pipefail
cd "$(dirname "$0")"
dotnet build tests/PrecisionClockMgr.Tests.vbproj -nologo -v quiet
PACKAGES="$(dotnet nuget locals global-packages --list | sed 's/^global-packages: //')"
export MONO_IOMAP=all
set +e
xvfb-run -a -s "-screen 0 1024x768x24" mono "$PACKAGES/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe" \
    tests/bin/Debug/net48/PrecisionClockMgr.Tests.dll -parallel none "$@" | tee /tmp/precisionclockmgr-tests.log
status=${PIPESTATUS[0]}
set -e
summary=$(grep -E "Total: [0-9]+" /tmp/precisionclockmgr-tests.log | tail -1)
total=$(sed -E 's/.*Total: ([0-9]+).*/\1/' <<<"$summary")
failed=$(sed -E 's/.*Failed: ([0-9]+).*/\1/' <<<"$summary")
errors=$(sed -E 's/.*Errors: ([0-9]+).*/\1/' <<<"$summary")
skipped=$(sed -E 's/.*Skipped: ([0-9]+).*/\1/' <<<"$summary")
echo "$((total - failed - skipped)) passed, $((failed + errors)) failed, $skipped skipped"
exit $status
