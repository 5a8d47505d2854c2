#!/usr/bin/env bash
# Builds every part (build.sh), then runs all tests under Mono in a virtual display with a window
# manager. Exits non-zero when the build or any test fails.
set -euo pipefail
cd "$(dirname "$0")"
./build.sh
dotnet build tests/PanelTests.vbproj -nologo -v q -clp:NoSummary
packages=$(dotnet nuget locals global-packages -l | sed 's/^[^:]*: *//')
export LANG=pt_BR.UTF-8 MONO_IOMAP=all
rc=0
rm -f tests/bin/results.xml
xvfb-run -a -s "-screen 0 1024x768x24" bash -c 'openbox >/dev/null 2>&1 & sleep 1; exec "$@"' wm \
  mono "$packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe" \
  tests/bin/Debug/net48/PanelTests.exe -parallel none -noshadow -xml tests/bin/results.xml || rc=$?
passed=$(grep -o 'passed="[0-9]*"' tests/bin/results.xml | head -1 | tr -dc 0-9 || true)
failed=$(grep -o 'failed="[0-9]*"' tests/bin/results.xml | head -1 | tr -dc 0-9 || true)
echo "tests: ${passed:-0} passed, ${failed:-0} failed"
exit $rc
