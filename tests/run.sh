#!/usr/bin/env bash
# Builds the program and its tests, then runs the tests with xunit's net48 console runner
# under mono and a virtual X display. Prints xunit's summary and 'N passed, N failed'.
set -uo pipefail
cd "$(dirname "$0")/.."
dotnet build tests/FenlaNia.Tests/FenlaNia.Tests.vbproj -nologo -v q || exit 1
# The runner is run from the test output folder, so that Application.StartupPath is the folder of
# the program's copy there (its "EVVENIX Files", exam database and LocalData), as when it starts.
tools=~/.nuget/packages/xunit.runner.console/2.9.3/tools/net48
cp "$tools"/xunit.console.exe* "$tools"/xunit.runner.*.dll "$tools"/xunit.abstractions.dll tests/FenlaNia.Tests/bin/Debug/ || exit 1
runner=tests/FenlaNia.Tests/bin/Debug/xunit.console.exe
# A temp folder of this run's own: the parts unpack their databases into the temp folder.
TMPDIR=$(mktemp -d) && export TMPDIR && trap 'rm -rf "$TMPDIR"' EXIT
out=$(mktemp)
MONO_IOMAP=all xvfb-run -a -s "-screen 0 1280x1024x24" \
  mono "$runner" tests/FenlaNia.Tests/bin/Debug/FenlaNia.Tests.dll -noappdomain -parallel none 2>&1 | tee "$out"
summary=$(grep -E 'Total: [0-9]+, Errors: [0-9]+, Failed: [0-9]+, Skipped: [0-9]+' "$out" | tail -1)
rm -f "$out"
[ -n "$summary" ] || { echo "0 passed, 1 failed"; exit 1; }
read -r total errors failed skipped <<<"$(sed -E 's/.*Total: ([0-9]+), Errors: ([0-9]+), Failed: ([0-9]+), Skipped: ([0-9]+).*/\1 \2 \3 \4/' <<<"$summary")"
echo "$((total - errors - failed - skipped)) passed, $((failed + errors)) failed, $skipped skipped"
[ "$total" -gt 0 ] && [ $((failed + errors)) -eq 0 ]
