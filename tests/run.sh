#!/usr/bin/env bash
# Builds the program and the tests, starts the stand-ins (stubs/start.sh), runs every test
# under Xvfb with Mono, stops the stand-ins. Exit code: the test runner's.
set -u
cd "$(dirname "$0")/.."
dotnet build src/dortara.vbproj -v q -nologo || exit 1
dotnet build tests/dortara.Tests.vbproj -v q -nologo || exit 1
bash stubs/start.sh tests/data/panel.p_c || exit 1
trap 'bash stubs/stop.sh' EXIT
export MONO_IOMAP=all LD_PRELOAD="$PWD/stubs/bin/modemlines.so"
xvfb-run -a -s "-screen 0 1280x1024x24" mono ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe \
  tests/bin/Debug/net48/dortara.Tests.dll "$@" | tee stubs/run/tests.log
status=${PIPESTATUS[0]}
sed -n 's/.*Total: \([0-9]*\), Errors: \([0-9]*\), Failed: \([0-9]*\).*/\1 \2 \3/p' stubs/run/tests.log |
  while read -r total errors failed; do echo "$((total - errors - failed)) passed, $((errors + failed)) failed"; done
exit "$status"
