#!/usr/bin/env bash
# Builds every part and runs all tests under Mono in a virtual X display.
# Ends with a line "N passed, N failed"; exits non-zero when the build or a test fails.
set -euo pipefail
cd "$(dirname "$0")"
dotnet build Infodesk.slnx -nologo -v:q
runner=$(ls -d "${NUGET_PACKAGES:-$HOME/.nuget/packages}"/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe)
set +e
MONO_IOMAP=all xvfb-run -a mono "$runner" tests/bin/Debug/net48/Tests.dll -xml tests/bin/results.xml | tee tests/bin/results.txt
code=${PIPESTATUS[0]}
set -e
total=$(grep -oP 'Total: \K[0-9]+' tests/bin/results.txt | tail -1)
failed=$(( $(grep -oP 'Failed: \K[0-9]+' tests/bin/results.txt | tail -1) + $(grep -oP 'Errors: \K[0-9]+' tests/bin/results.txt | tail -1) ))
echo "$(( total - failed )) passed, $failed failed"
[ "$code" -eq 0 ] && [ "$failed" -eq 0 ] && [ "$total" -gt 0 ]
