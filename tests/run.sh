#!/usr/bin/env bash
# Builds both parts and the tests, then runs every test under Mono in a virtual display, one at a time.
set -o pipefail
cd "$(dirname "$0")/.."
dotnet build tests/StickyNotes.Tests.vbproj -nologo -v q || exit 1
RUNNER=$(ls -d "${NUGET_PACKAGES:-$HOME/.nuget/packages}"/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe)
export MONO_IOMAP=all
xvfb-run -a -s "-screen 0 1280x1024x24" mono "$RUNNER" tests/bin/Debug/net48/StickyNotes.Tests.dll -parallel none -noshadow | tee /tmp/xunit.out
rc=$?
summary=$(grep -E "Total: [0-9]+" /tmp/xunit.out | tail -1)
total=$(sed -E 's/.*Total: ([0-9]+).*/\1/' <<<"$summary")
failed=$(sed -E 's/.*Failed: ([0-9]+).*/\1/' <<<"$summary")
errors=$(sed -E 's/.*Errors: ([0-9]+).*/\1/' <<<"$summary")
skipped=$(sed -E 's/.*Skipped: ([0-9]+).*/\1/' <<<"$summary")
[ -z "$total" ] && { echo "tests: no summary"; exit 1; }
echo "tests: $((total - failed - errors - skipped)) passed, $((failed + errors)) failed"
[ "$rc" -eq 0 ] && [ "$((failed + errors))" -eq 0 ] && [ "$total" -gt 0 ]
