#!/bin/sh
# Builds the program, the stand-ins in stubs/ and the tests, then runs the tests under Mono with the
# stand-ins on PATH and LD_LIBRARY_PATH (under Xvfb when there is no display), and ends with the
# line "N passed, N failed".
set -e
cd "$(dirname "$0")/.."
sh stubs/build.sh
dotnet build tests -nologo -v q
export MONO_IOMAP=all PATH="$PWD/stubs:$PATH" LD_LIBRARY_PATH="$PWD/stubs/lib"
RUNNER="$HOME/.nuget/packages/xunit.runner.console/2.9.3/tools/net472/xunit.console.exe"
XVFB=""
if [ -z "$DISPLAY" ]; then XVFB="xvfb-run -a"; fi
status=0
$XVFB mono "$RUNNER" tests/bin/Debug/net48/MyRobocopy.Tests.dll -noshadow -parallel none > tests/bin/results.txt 2>&1 || status=$?
cat tests/bin/results.txt
# The runner's totals, as "N passed, N failed"
sed -n 's/.*Total: \([0-9]*\), Errors: \([0-9]*\), Failed: \([0-9]*\), Skipped: \([0-9]*\).*/\1 \2 \3 \4/p' tests/bin/results.txt |
    awk '{ passed = $1 - $2 - $3 - $4; failed = $2 + $3 } END { if (NR == 0) { passed = 0; failed = 1 } print passed " passed, " failed " failed" }'
exit $status
