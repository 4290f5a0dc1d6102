#!/usr/bin/env bash
# Builds PFM, the stand-ins under stubs/ and the tests, then runs the tests under a virtual display.
set -u
cd "$(dirname "$0")"
export LANG=en_GB.UTF-8 MONO_IOMAP=all
dotnet build tests/PFM.Tests/PFM.Tests.vbproj -nologo -v q || exit 1
cd tests/PFM.Tests/bin/Debug/net48
timeout 1200 xvfb-run -a -s "-screen 0 1280x1024x24" mono xunit.console.exe PFM.Tests.dll -noappdomain -parallel none | tee /tmp/pfm-tests.log
totals=$(grep -oE "Total: [0-9]+, Errors: [0-9]+, Failed: [0-9]+, Skipped: [0-9]+" /tmp/pfm-tests.log | tail -1)
if [ -z "$totals" ]; then echo "0 passed, 1 failed"; exit 1; fi
read -r total errors failed skipped <<<"$(echo "$totals" | grep -oE "[0-9]+" | tr '\n' ' ')"
echo "$((total - errors - failed - skipped)) passed, $((failed + errors)) failed, $skipped skipped"
# The totals decide: Mono may crash in a finalizer once the runner has finished.
[ "$((failed + errors))" -eq 0 ] && [ "$total" -gt 0 ]
