#!/usr/bin/env bash
# Starts the stand-in reservation server on 127.0.0.1 with the sample data, points the program's
# ServerUrl setting at it and starts the program. Needs an X display (or run it under xvfb-run).
set -euo pipefail
cd "$(dirname "$0")"
port="${PORT:-5080}"
dotnet build EldeDex.sln -c Release -v q -nologo
mono stubs/ReservierungServer/bin/Release/net48/ReservierungServer.exe "$port" stubs/ReservierungServer/beispieldaten.json &
server=$!
trap 'kill $server' EXIT
app=001_EldeDex/src/bin/Release/net48
sed -i "s#<value>http[^<]*/api/</value>#<value>http://127.0.0.1:$port/api/</value>#" "$app/EldeDex.exe.config"
sleep 2
mono "$app/EldeDex.exe" "$@"
