#!/usr/bin/env bash
# The test command: starts the site (start.sh), then runs the tests against it under Mono.
set -euo pipefail
cd "$(dirname "$0")/.."
./start.sh
dotnet build tests/BloodBankTests.vbproj -nologo -v quiet
mono "${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net472/xunit.console.exe" tests/bin/Debug/net472/BloodBankTests.dll
