#!/usr/bin/env bash
# Builds the program and its tests, starts the SQL Server replacement on a freshly loaded
# database, runs the tests under Xvfb and ends with the line "N passed, N failed".
set -euo pipefail
cd "$(dirname "$0")/.."
# The program reads and writes dates in its users' culture.
export MONO_IOMAP=all LANG=es_MX.UTF-8
log=$(mktemp)
dotnet build tests/tests.vbproj -nologo -v q -o tests/bin/out >"$log" 2>&1 || { cat "$log"; exit 1; }
bash stubs/SqlServer/start.sh --reload
bash stubs/ServiceMT/start.sh
runner=$(ls -d ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net48)
set +e
# Its own HOME keeps the program's registry settings of this run apart from any other.
HOME="$(mktemp -d)" xvfb-run -a -s "-screen 0 1280x800x24" mono "$runner/xunit.console.exe" tests/bin/out/tests.dll -noshadow -parallel none | tee "$log"
set -e
summary=$(grep -E "Total: [0-9]+" "$log" | tail -1)
total=$(sed -E 's/.*Total: ([0-9]+).*/\1/' <<<"$summary")
failed=$(sed -E 's/.*Failed: ([0-9]+).*/\1/' <<<"$summary")
errors=$(sed -E 's/.*Errors: ([0-9]+).*/\1/' <<<"$summary")
skipped=$(sed -E 's/.*Skipped: ([0-9]+).*/\1/' <<<"$summary")
echo "$((total - failed - skipped)) passed, $((failed + errors)) failed"
[ "$((failed + errors))" = 0 ] && [ "$total" -gt 0 ]
