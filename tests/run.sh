#!/usr/bin/env bash
# Builds everything and runs all tests against the local database (db/start.sh) under Xvfb.
set -euo pipefail
cd "$(dirname "$0")/.."
bash db/start.sh
dotnet build LabelPrintClientProduct.slnx -c Release -nologo -v q
runner=$(dotnet nuget locals global-packages -l | sed 's/^global-packages: //')/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe
log=$(mktemp)
status=0
MONO_IOMAP=all xvfb-run -a -s "-screen 0 1280x1024x24" mono "$runner" tests/ProductEdit.Tests/bin/Release/net48/ProductEdit.Tests.dll \
    -noshadow -parallel none 2>&1 | tee "$log" || status=$?
sed -n 's/.*Total: \([0-9]*\), Errors: \([0-9]*\), Failed: \([0-9]*\), Skipped: \([0-9]*\).*/\1 \2 \3 \4/p' "$log" |
    awk '{ print "tests: " $1 - $2 - $3 - $4 " passed, " $2 + $3 " failed, " $4 " skipped" }'
exit $status
