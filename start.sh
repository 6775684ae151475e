#!/usr/bin/env bash
# Starts EasyShares under Mono: builds it, starts the stand-in server (stubs/StandInServer) on
# 127.0.0.1, points http_proxy at it and puts the stand-in xdg-open first on PATH.
set -e
cd "$(dirname "$0")"
dotnet build EasyShares.sln -v q -nologo
port=${EASYSHARES_PORT:-8181}
mono stubs/StandInServer/bin/Debug/net48/StandInServer.exe "$port" &
server=$!
trap 'kill $server 2>/dev/null' EXIT
export http_proxy=http://127.0.0.1:$port MONO_IOMAP=all PATH="$PWD/stubs:$PATH"
mono src/bin/Debug/net48/EasyShares.exe
