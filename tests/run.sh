#!/usr/bin/env bash
# Builds the library, the start program and the tests, then runs the tests under Mono in Xvfb.
set -euo pipefail
cd "$(dirname "$0")/.."
dotnet build host/RMPHost.vbproj -nologo -v q
dotnet build tests/CYVABEXRMPLibrary.Tests.vbproj -nologo -v q
packages=$(dotnet nuget locals global-packages --list | sed 's/^global-packages: //')
out=$(mktemp)
status=0
cd tests/bin/Debug/net48
MONO_IOMAP=all xvfb-run -a mono "$packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe" \
  CYVABEXRMPLibrary.Tests.dll | tee "$out" || status=$?
sed -n 's/.*Total: \([0-9]*\), Errors: \([0-9]*\), Failed: \([0-9]*\), Skipped: \([0-9]*\).*/\1 \2 \3 \4/p' "$out" |
  awk '{print $1-$2-$3-$4 " passed, " $2+$3 " failed, " $4 " skipped"}'
exit $status
