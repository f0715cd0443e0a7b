#!/usr/bin/env bash
# Builds ZalvaTix and its tests, then runs the tests under Mono on a virtual display.
set -euo pipefail
cd "$(dirname "$0")"
dotnet build tests/ZalvaTix.Tests.vbproj
log=$(mktemp)
MONO_IOMAP=all timeout 1200 xvfb-run -a mono ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe "$PWD/tests/bin/Debug/net48/ZalvaTix.Tests.dll" | tee "$log"
# The program's End stops the runner at once, before its summary: that counts as a failure too.
grep -q "=== TEST EXECUTION SUMMARY ===" "$log"
