#!/usr/bin/env bash
# Builds everything and runs all tests under Mono with Xvfb; the last line is 'N passed, N failed'.
set -o pipefail
cd "$(dirname "$0")/.." || exit 1
dotnet build tests -nologo -v q || exit 1
packages=$(dotnet nuget locals global-packages -l | sed 's/^global-packages: //')
runner="$packages/nunit.consolerunner/3.22.0/tools/nunit3-console.exe"
out=$(xvfb-run -a mono "$runner" tests/bin/Debug/net48/garreRen.Tests.dll --inprocess --noresult 2>&1)
echo "$out"
counts=$(echo "$out" | grep -o 'Test Count: [0-9]*, Passed: [0-9]*, Failed: [0-9]*' | tail -n 1)
passed=$(echo "$counts" | sed -n 's/.*Passed: \([0-9]*\).*/\1/p')
failed=$(echo "$counts" | sed -n 's/.*Failed: \([0-9]*\).*/\1/p')
echo "${passed:-0} passed, ${failed:-0} failed"
[ "${passed:-0}" -gt 0 ] && [ "${failed:-1}" -eq 0 ]
