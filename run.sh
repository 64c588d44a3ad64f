#!/usr/bin/env bash
# Starts the program with its stand-ins: the SQL Server stand-in (127.0.0.1,14330, data in ./data), the SMS
# gateways stand-in site (127.0.0.1:18080) and the main window under X, for user $1 (default 1).
set -euo pipefail
cd "$(dirname "$0")"
dotnet build -v q src/SMSSERVICE.vbproj
dotnet build -v q stubs/SqlServer/SqlServer.vbproj
dotnet build -v q stubs/SmsGateways/Host/Host.vbproj
cp stubs/SmsGateways/StandIns.config src/bin/Debug/net48/SMSSERVICE.exe.config
mono stubs/SqlServer/bin/Debug/net48/SqlServer.exe 14330 "$PWD/data" & sql=$!
mono stubs/SmsGateways/Site/bin/Host.exe 18080 & gateways=$!
trap 'kill $sql $gateways' EXIT
sleep 3
MONO_IOMAP=all xvfb-run -a mono src/bin/Debug/net48/SMSSERVICE.exe "${1:-1}"
