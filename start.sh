#!/usr/bin/env bash
# Builds the site, makes its database when missing and serves it on http://127.0.0.1:8080
# (fastcgi-mono-server4 behind nginx) until Ctrl+C. "./start.sh test" runs the tests against it instead.
set -e
cd "$(dirname "$0")"
dotnet build src -v q -nologo
[ -f src/App_Data/ePadInk.db ] || sqlite3 src/App_Data/ePadInk.db < src/App_Data/schema.sql
mkdir -p obj
fastcgi-mono-server4 /applications=/:src /socket=tcp:127.0.0.1:9000 > obj/mono.log 2>&1 &
mono=$!
trap 'kill $mono 2>/dev/null || true; nginx -p . -c stubs/nginx.conf -s stop' EXIT
nginx -p . -c stubs/nginx.conf
for i in $(seq 60); do curl -sf -o /dev/null http://127.0.0.1:8080/Default.aspx && break || sleep 1; done
if [ "$1" = test ]; then
    dotnet test tests
else
    echo "Serving http://127.0.0.1:8080/ until Ctrl+C"
    wait
fi
