#!/usr/bin/env bash
# Builds the program and the tests, then runs the tests under Mono (Xvfb for the forms).
set -euo pipefail
cd "$(dirname "$0")/.."
export MONO_IOMAP=all
dotnet build tests/cynedex.Tests.vbproj -nologo -v q
RUNNER="$HOME/.nuget/packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe"
set +e
xvfb-run -a mono "$RUNNER" tests/bin/Debug/net48/cynedex.Tests.dll -noshadow | tee /tmp/cynedex-tests.log
rc=${PIPESTATUS[0]}
set -e
line=$(grep -Eo 'Total: [0-9]+, Errors: [0-9]+, Failed: [0-9]+, Skipped: [0-9]+' /tmp/cynedex-tests.log | tail -1)
if [ -n "$line" ]; then
  total=$(echo "$line" | sed -E 's/Total: ([0-9]+).*/\1/')
  errors=$(echo "$line" | sed -E 's/.*Errors: ([0-9]+).*/\1/')
  failed=$(echo "$line" | sed -E 's/.*Failed: ([0-9]+).*/\1/')
  skipped=$(echo "$line" | sed -E 's/.*Skipped: ([0-9]+).*/\1/')
  echo "$((total - failed - skipped)) passed, $((failed + errors)) failed, $skipped skipped"
fi
exit $rc
