#!/usr/bin/env bash
# Builds EldeNor and its tests, then runs the tests under Mono on a virtual display.
set -e
cd "$(dirname "$0")"
dotnet build EldeNor.Tests.vbproj -nologo -v q
runner="$(dotnet nuget locals global-packages -l | sed 's/^global-packages: //')xunit.runner.console/2.9.3/tools/net48/xunit.console.exe"
xvfb-run -a mono --debug "$runner" bin/Debug/net48/EldeNor.Tests.dll -parallel none -noappdomain
