#!/usr/bin/env bash
# Builds the program, its stand-ins and the tests, then runs the tests under Mono in Xvfb
# (240x320, like the device) and prints "N passed, N failed".
set -u
cd "$(dirname "$0")/.."
dotnet build tests/EngCalc.Tests.vbproj -nologo -v q -clp:ErrorsOnly || exit 1
export MONO_IOMAP=all FONTCONFIG_FILE="$PWD/stubs/tahoma.conf"
mkdir -p "/My Documents"
results="$(mktemp -d)/results.xml"
runner=$(ls ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe)
HOME="$(mktemp -d)" xvfb-run -a -s "-screen 0 240x320x24" mono "$runner" tests/bin/Debug/net48/EngCalc.Tests.dll \
  -noshadow -parallel none -xml "$results"
status=$?
if [ -f "$results" ]; then
  total=$(grep -o 'total="[0-9]*"' "$results" | head -1 | grep -o '[0-9]*')
  failed=$(grep -o 'failed="[0-9]*"' "$results" | head -1 | grep -o '[0-9]*')
  skipped=$(grep -o 'skipped="[0-9]*"' "$results" | head -1 | grep -o '[0-9]*')
  errors=$(grep -o 'errors="[0-9]*"' "$results" | head -1 | grep -o '[0-9]*')
  echo "$((total - failed - skipped)) passed, $((failed + errors)) failed"
else
  echo "0 passed, 1 failed"
  status=1
fi
exit $status
