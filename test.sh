#!/usr/bin/env bash
# Builds the whole solution, then runs every test assembly under Mono with a virtual display.
set -euo pipefail
cd "$(dirname "$0")"
dotnet build AutomationToolKit.sln -nologo -v q
runner="${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe"
xvfb-run -a mono "$runner" tests/*/bin/Debug/net48/*.Tests.dll -parallel none
