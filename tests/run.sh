#!/usr/bin/env bash
# Builds everything and runs all tests against the local database (db/start.sh) under Xvfb.
set -euo pipefail
cd "$(dirname "$0")/.."
bash db/start.sh
dotnet build LabelPrintClientProduct.slnx -c Release -nologo -v q
runner=$(dotnet nuget locals global-packages -l | sed 's/^global-packages: //')/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe
MONO_IOMAP=all xvfb-run -a -s "-screen 0 1280x1024x24" mono "$runner" tests/ProductEdit.Tests/bin/Release/net48/ProductEdit.Tests.dll -noshadow -parallel none
