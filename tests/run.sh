#!/bin/bash
# Builds the program, its stand-ins and the tests, starts the stand-ins, and runs the tests under
# Xvfb with a fresh HOME, so that no saved settings leak in or out.
set -euo pipefail
cd "$(dirname "$0")/.."
dotnet build -nologo -v q tests/MoistRoom2.Tests/MoistRoom2.Tests.vbproj
bash stubs/start-standins.sh
export HOME=$(mktemp -d) MONO_IOMAP=all LD_PRELOAD=$PWD/stubs/relay/ptyshim.so
export STANDINS=${STANDINS:-/tmp/moistroom-standins}
bin=tests/MoistRoom2.Tests/bin/Debug
set +e
xvfb-run -a -s "-screen 0 1280x1024x24" mono $bin/xunit.console.exe $bin/MoistRoom2.Tests.dll \
    -parallel none -noshadow -noappdomain "$@" | tee /tmp/moistroom-tests.log
status=${PIPESTATUS[0]}
set -e
if summary=$(grep -o 'Total: [0-9]*, Errors: [0-9]*, Failed: [0-9]*, Skipped: [0-9]*' /tmp/moistroom-tests.log); then
    read -r total errors failed skipped <<<"$(echo "$summary" | tr -dc '0-9 ' | tr -s ' ')"
    echo "$((total - errors - failed - skipped)) passed, $((errors + failed)) failed, $skipped skipped"
fi
exit $status
