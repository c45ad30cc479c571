#!/usr/bin/env bash
# Builds every project and runs all tests (under Xvfb, since tests open forms).
set -euo pipefail
cd "$(dirname "$0")"
export MONO_IOMAP=all
# Mono's file dialogs open in ~/Desktop and stop on a message box where it does not exist.
mkdir -p "$HOME/Desktop"
dotnet build tests/SeaToolsforWindows.Tests -nologo -v q -clp:ErrorsOnly
runner="${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe"
out=tests/SeaToolsforWindows.Tests/bin/Debug
status=0
summary=$(mktemp)
(cd "$out" && xvfb-run -a -s "-screen 0 1280x1024x24" mono "$runner" SeaToolsforWindows.Tests.dll -noshadow -parallel none) | tee "$summary" || status=$?
line=$(grep -aE "Total: [0-9]+" "$summary" | tail -1)
rm -f "$summary"
total=$(sed -E 's/.*Total: ([0-9]+).*/\1/' <<<"$line")
failed=$(sed -E 's/.*Failed: ([0-9]+).*/\1/' <<<"$line")
errors=$(sed -E 's/.*Errors: ([0-9]+).*/\1/' <<<"$line")
skipped=$(sed -E 's/.*Skipped: ([0-9]+).*/\1/' <<<"$line")
echo "$((total - failed - skipped)) passed, $((failed + errors)) failed"
exit $status
