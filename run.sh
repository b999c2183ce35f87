#!/usr/bin/env bash
# ./run.sh start: builds, loads the database if it is empty and serves the site until stopped.
# ./run.sh test:  the same, then runs the tests against it and stops the site.
set -euo pipefail
cd "$(dirname "$0")"
mode=${1:-start}

dotnet build src/App.vbproj -nologo -v q
[ "$mode" = test ] && dotnet build tests/Tests.vbproj -nologo -v q

pg_ctlcluster 15 main start >/dev/null 2>&1 || true
su postgres -c psql <<'SQL' >/dev/null
SELECT 'CREATE ROLE chartreq LOGIN PASSWORD ''chartreq''' WHERE NOT EXISTS (SELECT FROM pg_roles WHERE rolname = 'chartreq') \gexec
SELECT 'CREATE DATABASE chartreq OWNER chartreq' WHERE NOT EXISTS (SELECT FROM pg_database WHERE datname = 'chartreq') \gexec
SQL
export PGHOST=localhost PGUSER=chartreq PGPASSWORD=chartreq PGDATABASE=chartreq
if [ -z "$(psql -tAc "SELECT to_regclass('patients')")" ]; then
    PGOPTIONS=--client-min-messages=warning psql -q -v ON_ERROR_STOP=1 -f src/App_Data/schema.sql -f src/App_Data/sample.sql
fi

mkdir -p .run
fastcgi-mono-server4 /applications=/:"$PWD/src/" /socket=tcp:127.0.0.1:9086 > .run/mono.log 2>&1 &
site=$!
nginx -p "$PWD/" -c nginx.conf &
web=$!
trap 'kill $site $web 2>/dev/null' EXIT
for i in $(seq 120); do curl -sf -o /dev/null http://127.0.0.1:8086/Login.aspx && break; sleep 1; done

if [ "$mode" = test ]; then
    mono "${NUGET_PACKAGES:-$HOME/.nuget/packages}"/xunit.runner.console/2.9.3/tools/net472/xunit.console.exe tests/bin/Tests.dll
else
    echo "Open http://127.0.0.1:8086/Login.aspx?UserCode=U001&UserName=Anil%20Kumar&HoCode=H1 (Ctrl+C stops the site)"
    wait
fi
