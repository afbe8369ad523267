#!/bin/bash
# Starts the SQL Server stand-in (127.0.0.1, port ERP_SQL_PORT or 14333, databases in ERP_DATA or
# ~/.erp-data) and the program under Mono. Without a display, run it as: xvfb-run -a ./run-app.sh
set -e
cd "$(dirname "$0")"
dotnet build ERP.slnx -nologo -v quiet
dotnet build stubs/SqlServer/SqlServer.vbproj -nologo -v quiet
PORT=${ERP_SQL_PORT:-14333}
DATA=${ERP_DATA:-$HOME/.erp-data}
dotnet stubs/SqlServer/bin/Debug/net10.0/SqlServer.dll "$PORT" "$DATA" &
SERVER=$!
trap 'kill $SERVER 2>/dev/null' EXIT
APP="$PWD/001_InventoryAccount/src/bin/Debug/net48/App.exe"
# The main window starts the calculator as Shell("Calc.exe"), which Mono looks for on PATH: the
# stand-in (stubs/Calc), which hands on to xcalc, stands there.
export PATH="$PWD/stubs/Calc:$PATH"
MONO_IOMAP=all mono "$APP"
# The program starts itself again (the language switch, the connection dialog's Retry) as a new
# mono process and the first one ends, so the stand-in stays up while any of them runs.
while pgrep -f "$APP" >/dev/null; do sleep 1; done
