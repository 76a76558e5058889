#!/bin/bash
# Builds the program and its tests, then runs the tests under Mono (with a display for the forms).
# Prints "N passed, N failed" last; exits non-zero when a test fails.
set -o pipefail
cd "$(dirname "$0")"
dotnet build -nologo -v q -clp:ErrorsOnly . || exit 1
RUNNER=$(ls ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe)
export MONO_IOMAP=all
export HOME=$(mktemp -d)   # fresh user settings for every run
timeout 1200 xvfb-run -a -s "-screen 0 1280x1024x24" mono "$RUNNER" bin/Debug/net48/SolnoLix.Tests.dll -noshadow -parallel none | tee "$HOME/tests.log"
rc=$?
total=$(grep -o 'Total: [0-9]*' "$HOME/tests.log" | tail -1 | grep -o '[0-9]*')
failed=$(grep -o 'Failed: [0-9]*' "$HOME/tests.log" | tail -1 | grep -o '[0-9]*')
errors=$(grep -o 'Errors: [0-9]*' "$HOME/tests.log" | tail -1 | grep -o '[0-9]*')
failed=$(( ${failed:-0} + ${errors:-0} ))
[ -z "$total" ] && { echo "0 passed, 1 failed"; exit 1; }
echo "$(( total - failed )) passed, $failed failed"
[ "$rc" -eq 0 ] && [ "$failed" -eq 0 ]
