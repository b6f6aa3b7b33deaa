#!/bin/bash
# Installs what the build and the tests need, builds the program and its tests, and runs the tests
# under a virtual screen.
set -euo pipefail
cd "$(dirname "$0")"
if ! command -v mono >/dev/null || ! command -v xvfb-run >/dev/null; then
    SUDO=""; [ "$(id -u)" = 0 ] || SUDO=sudo
    $SUDO apt-get update
    DEBIAN_FRONTEND=noninteractive $SUDO apt-get install -y --no-install-recommends mono-complete xvfb xauth
fi
dotnet build tests/FenbeVio.Tests/FenbeVio.Tests.vbproj
export MONO_IOMAP=all
status=0
xvfb-run -a -s "-screen 0 1280x1024x24" mono "$HOME/.nuget/packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe" \
    tests/FenbeVio.Tests/bin/Debug/net48/FenbeVio.Tests.dll -noshadow | tee /tmp/fenbevio-tests.log || status=$?
sed -n 's/.*Total: \([0-9]*\), Errors: \([0-9]*\), Failed: \([0-9]*\).*/\1 \2 \3/p' /tmp/fenbevio-tests.log |
    awk '{ print "tests: " $1 - $2 - $3 " passed, " $2 + $3 " failed" }'
exit $status
