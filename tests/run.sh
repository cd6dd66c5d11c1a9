#!/usr/bin/env bash
# Builds the program and its tests, then runs the tests under Mono and Xvfb with a HOME of their own
# (Mono keeps the registry under $HOME/.mono; .asoundrc gives synchronous sounds a null device).
set -eo pipefail
root=$(cd "$(dirname "$0")/.." && pwd)
runner=$HOME/.nuget/packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe
dotnet build "$root/tests/MiniMouseMacro.Tests.vbproj" -nologo -v q
home=$(mktemp -d)
echo 'pcm.!default { type null }' > "$home/.asoundrc"
cd "$root/tests/bin/Debug"
set +e
HOME=$home MONO_IOMAP=all xvfb-run -a mono "$runner" MiniMouseMacro.Tests.dll -parallel none -noshadow "$@" | tee "$home/out.txt"
rc=${PIPESTATUS[0]}
set -e
sum=$(grep -E '^\s*=== TEST EXECUTION SUMMARY|Total: ' "$home/out.txt" | grep -oE 'Total: [0-9]+, Errors: [0-9]+, Failed: [0-9]+, Skipped: [0-9]+' | tail -1)
total=$(echo "$sum" | sed -E 's/Total: ([0-9]+).*/\1/'); errs=$(echo "$sum" | sed -E 's/.*Errors: ([0-9]+).*/\1/')
failed=$(echo "$sum" | sed -E 's/.*Failed: ([0-9]+).*/\1/'); skipped=$(echo "$sum" | sed -E 's/.*Skipped: ([0-9]+).*/\1/')
[ -n "$sum" ] && echo "$((total-failed-skipped)) passed, $((failed+errs)) failed, $skipped skipped"
rm -rf "$home"
[ -n "$sum" ] && [ "$total" -gt 0 ] && [ "$rc" -eq 0 ]
