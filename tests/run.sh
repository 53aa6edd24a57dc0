#!/usr/bin/env bash
# Builds and runs all tests: starts the site with start.sh (database anew), then runs the xunit tests under Mono.
set -euo pipefail
cd "$(dirname "$0")/.."
./start.sh
dotnet build tests/App.Tests.vbproj -nologo -v q
status=0
mono "${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe" \
    tests/bin/Debug/net48/App.Tests.dll -noshadow -parallel none -appdomains required | tee .run/tests.log || status=$?
awk '/Total:/ { gsub(",", ""); print $3 - $5 - $7 - $9 " passed, " $5 + $7 " failed" }' .run/tests.log
exit $status
