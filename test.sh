#!/usr/bin/env bash
# Builds the program and its tests, starts ORCA's database stand-in afresh and a virtual display,
# and runs the tests under Mono.
set -euo pipefail
cd "$(dirname "$0")"
export LANG=ja_JP.UTF-8 MONO_IOMAP=all
dotnet build tests -c Release -nologo -v q
stubs/orca-db.sh --fresh
runner=${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe
set +e
xvfb-run -a -s "-screen 0 1280x1024x24" mono "$runner" tests/bin/Release/net48/ORCADrugMasterMente.Tests.dll \
    -noshadow -parallel none | tee /tmp/orca-tests.log
rc=${PIPESTATUS[0]}
sed -n 's/.*Total: \([0-9]*\), Errors: \([0-9]*\), Failed: \([0-9]*\), Skipped: \([0-9]*\).*/\1 \2 \3 \4/p' /tmp/orca-tests.log |
    while read -r total errors failed skipped; do
        echo "$((total - errors - failed - skipped)) passed, $((errors + failed)) failed, $skipped skipped"
    done
exit "$rc"
