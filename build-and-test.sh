#!/usr/bin/env bash
# Builds every project of the solution and runs the tests under Mono (and Xvfb, for the forms), in
# the Brazilian locale that the programs require (they check the dd/MM/yyyy date format).
# Ends with a plain line "N passed, N failed" taken from the runner's summary.
# The runner runs from the tests' own folder, in one AppDomain: the tests find the programs and their
# INI files beside them, and Mono may crash unloading a second AppDomain after the tests have finished.
# The timeout sits on mono itself, so a runtime that hangs is killed and cannot hold the pipe open.
set -euo pipefail
cd "$(dirname "$0")"
dotnet build TORROREX.sln -nologo -v q -clp:NoSummary
runner="$(find "${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net48" -name xunit.console.exe | head -1)"
cp "$runner" "$runner.config" "$(dirname "$runner")"/xunit.runner.*.dll tests/bin/Debug/
set +e
(cd tests/bin/Debug && LANG=pt_BR.UTF-8 MONO_IOMAP=all xvfb-run -a timeout -k 10 900 mono xunit.console.exe Tests.dll -noshadow -noappdomain -parallel none) | tee /tmp/xunit-summary.$$
rc=${PIPESTATUS[0]}
set -e
line="$(grep -E 'Total: [0-9]+' /tmp/xunit-summary.$$ | tail -1)"
rm -f /tmp/xunit-summary.$$
total=$(sed -E 's/.*Total: ([0-9]+).*/\1/' <<<"$line")
errors=$(sed -E 's/.*Errors: ([0-9]+).*/\1/' <<<"$line")
failed=$(sed -E 's/.*Failed: ([0-9]+).*/\1/' <<<"$line")
skipped=$(sed -E 's/.*Skipped: ([0-9]+).*/\1/' <<<"$line")
echo "$((total - failed - errors - skipped)) passed, $((failed + errors)) failed, ${skipped} skipped"
exit "$rc"
