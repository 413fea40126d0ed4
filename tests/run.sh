#!/usr/bin/env bash
# Builds ralteNo, its tests and the SQL Server stand-in, starts the stand-in (and Xvfb when no
# display is set) and runs every test under Mono, one at a time.
set -euo pipefail
cd "$(dirname "$0")/.."
dotnet build stubs/SqlServerStandIn.vbproj -nologo -v q
dotnet build tests/ralteNo.Tests.vbproj -nologo -v q
export RALTENO_SQL_PORT=${RALTENO_SQL_PORT:-14330}
data=$(mktemp -d)
mono stubs/bin/Debug/net48/SqlServerStandIn.exe "$RALTENO_SQL_PORT" "$data" src/Data/ds_shop.sql &
pids=$!
if [ -z "${DISPLAY:-}" ]; then
    Xvfb :97 -screen 0 1280x1024x24 -nolisten tcp &
    pids="$pids $!"
    export DISPLAY=:97
fi
trap 'kill $pids 2>/dev/null; rm -rf "$data"' EXIT
until (exec 3<>/dev/tcp/127.0.0.1/"$RALTENO_SQL_PORT") 2>/dev/null; do sleep 0.2; done
runner=${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net472/xunit.console.exe
MONO_IOMAP=all mono "$runner" tests/bin/Debug/net48/ralteNo.Tests.dll -parallel none -noshadow "$@"
