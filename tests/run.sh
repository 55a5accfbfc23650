#!/usr/bin/env bash
# Builds every project of the solution and runs all tests under Mono inside Xvfb.
set -uo pipefail
cd "$(dirname "$0")/.."
dotnet build EldeDex.sln -c Release -v q -nologo || exit 1
runner="${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe"
cd tests/EldeDex.Tests/bin/Release/net48
# A home of their own keeps the tests' saved settings and Mono's file-dialog memory apart from the user's.
export HOME="$(mktemp -d)"
timeout 1800 xvfb-run -a -s "-screen 0 1280x1024x24" mono "$runner" EldeDex.Tests.dll -noappdomain -parallel none 2>&1 | tee /tmp/eldedex-tests.log
status=${PIPESTATUS[0]}
summe=$(grep -o 'Total: [0-9]*, Errors: [0-9]*, Failed: [0-9]*, Skipped: [0-9]*' /tmp/eldedex-tests.log | tail -1)
read -r total fehler failed skipped <<<"$(echo "$summe" | grep -o '[0-9]\+' | tr '\n' ' ')"
echo "$((${total:-0} - ${fehler:-0} - ${failed:-0} - ${skipped:-0})) passed, $((${fehler:-0} + ${failed:-0})) failed, ${skipped:-0} skipped"
[ -n "$summe" ] && exit "$status" || exit 1
