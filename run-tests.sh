#!/bin/bash
# Builds the solution and runs the tests (xunit under Mono, windows under Xvfb), with the SQL
# Server stand-in listening on a free local port and a fresh data folder.
set -e
cd "$(dirname "$0")"
dotnet build ERP.slnx -nologo -v quiet
dotnet build stubs/SqlServer/SqlServer.vbproj -nologo -v quiet
PORT=$(python3 -c 'import socket; s=socket.socket(); s.bind(("127.0.0.1", 0)); print(s.getsockname()[1])')
DATA=$(mktemp -d)
dotnet stubs/SqlServer/bin/Debug/net10.0/SqlServer.dll "$PORT" "$DATA" > "$DATA/server.log" 2>&1 &
SERVER=$!
trap 'kill $SERVER 2>/dev/null; rm -rf "$DATA"' EXIT
for i in $(seq 50); do grep -q listening "$DATA/server.log" 2>/dev/null && break; sleep 0.2; done
export SQLSERVER_PORT=$PORT
# The calculator stand-in, on PATH as run-app.sh puts it.
export PATH="$PWD/stubs/Calc:$PATH"
RUNNER="${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe"
# The program's registry and settings go to a fresh home, so a test run starts as a new install.
mkdir -p "$DATA/home"
HOME="$DATA/home" MONO_IOMAP=all xvfb-run -a mono "$RUNNER" tests/bin/Debug/net48/Tests.dll "$@"
