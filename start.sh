#!/usr/bin/env bash
# Starts ralteNo with the stand-ins it needs here: the SQL Server stand-in on 127.0.0.1:14330
# (its databases in ./data) and Python's smtpd DebuggingServer on 127.0.0.1:2525 as mail server.
set -euo pipefail
cd "$(dirname "$0")"
dotnet build stubs/SqlServerStandIn.vbproj -nologo -v q
dotnet build src/ralteNo.vbproj -nologo -v q
mkdir -p data
mono stubs/bin/Debug/net48/SqlServerStandIn.exe 14330 data src/Data/ds_shop.sql &
pids=$!
python3 -m smtpd -n -c DebuggingServer 127.0.0.1:2525 &
pids="$pids $!"
trap 'kill $pids 2>/dev/null' EXIT
until (exec 3<>/dev/tcp/127.0.0.1/14330) 2>/dev/null; do sleep 0.2; done
MONO_IOMAP=all mono src/bin/Debug/net48/ralteNo.exe
