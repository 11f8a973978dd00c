#!/usr/bin/env bash
# Installs what is missing, starts the site (start.sh), then builds the tests and runs them under Mono.
set -e
cd "$(dirname "$0")"
bash start.sh
dotnet build tests/Tests.vbproj
packages=$(dotnet nuget locals global-packages -l | sed 's/^global-packages: //')
mono "$packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe" tests/bin/Tests.dll
