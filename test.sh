#!/bin/sh
# Builds the program, its tests and the login site's stand-in, starts the stand-in, runs the tests and stops it.
set -e
cd "$(dirname "$0")"
dotnet build stubs/LoginSite/LoginSite.vbproj
dotnet build tests/Tests.vbproj
mono stubs/LoginSite/bin/Debug/net48/LoginSite.exe &
site=$!
trap 'kill $site' EXIT
sleep 2
packages=$(dotnet nuget locals global-packages --list | sed 's/^global-packages: //')
xvfb-run -a mono "$packages/xunit.runner.console/2.9.3/tools/net452/xunit.console.exe" tests/bin/Debug/net48/Tests.dll
