#!/usr/bin/env bash
# Builds the program and its tests, runs them under Xvfb and prints "N passed, N failed".
set -uo pipefail
cd "$(dirname "$0")/.."
dotnet build tests/garvirio.Tests.vbproj -nologo -v q || exit 1
runner="${NUGET_PACKAGES:-$HOME/.nuget/packages}/nunit.consolerunner/3.16.3/tools/nunit3-console.exe"
home=$(mktemp -d)
out=$(mktemp)
HOME="$home" XDG_CONFIG_HOME="$home/.config" MONO_IOMAP=all xvfb-run -a -s "-screen 0 1280x900x24" \
  mono "$runner" tests/bin/Debug/net48/garvirio.Tests.dll --noresult --noheader --inprocess 2>&1 | tee "$out"
status=${PIPESTATUS[0]}
counts=$(grep -m1 "Test Count:" "$out")
passed=$(sed -E 's/.*Passed: ([0-9]+).*/\1/' <<<"$counts")
failed=$(sed -E 's/.*Failed: ([0-9]+).*/\1/' <<<"$counts")
echo "${passed:-0} passed, ${failed:-0} failed"
rm -rf "$home" "$out"
[ -n "$counts" ] && exit "$status" || exit 1
