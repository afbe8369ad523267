#!/bin/bash
# Builds the solution and runs the tests (xunit under Mono, windows under Xvfb).
set -e
cd "$(dirname "$0")"
dotnet build ERP.slnx -nologo -v quiet
RUNNER="${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe"
MONO_IOMAP=all xvfb-run -a mono "$RUNNER" tests/bin/Debug/net48/Tests.dll "$@"
