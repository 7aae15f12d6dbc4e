#!/usr/bin/env bash
# Builds the program and its tests and runs the tests under Mono (needs an X display: see .ci/run).
set -e
cd "$(dirname "$0")"
dotnet build tests/WBSenderPro.Tests.vbproj -nologo -v q
packages=$(dotnet nuget locals global-packages -l | sed 's/^global-packages: //')
MONO_IOMAP=all mono "$packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe" \
    tests/bin/Debug/net48/WBSenderPro.Tests.dll -noshadow
