#!/bin/bash
# Builds the page, starts PostgreSQL, Mono's FastCGI server and nginx, and prints the page's URL.
# "./run.sh test" then runs the tests and ends with their status.
set -e
cd "$(dirname "$0")"
ROOT=$PWD
mkdir -p .run

dotnet build src/App.vbproj -nologo -v q

# The database: PostgreSQL 15 on 127.0.0.1, with the role, the database and the schema.
pg_ctlcluster 15 main status > /dev/null || pg_ctlcluster 15 main start
pg() { runuser -u postgres -- psql -qtAc "$1"; }
[ "$(pg "SELECT 1 FROM pg_roles WHERE rolname = 'emr'")" = 1 ] || pg "CREATE ROLE emr LOGIN PASSWORD 'emr'"
[ "$(pg "SELECT 1 FROM pg_database WHERE datname = 'emr'")" = 1 ] || pg "CREATE DATABASE emr OWNER emr"
PGPASSWORD=emr PGOPTIONS="-c client_min_messages=warning" psql -h 127.0.0.1 -U emr -d emr -q -f db/schema.sql

# The host: Mono's ASP.NET under FastCGI, behind nginx on 127.0.0.1:8080.
pkill -f "fastcgi-mono-server4.exe /applications=/:$ROOT/src/" || true
[ -f .run/nginx.pid ] && nginx -p "$ROOT/.run/" -c "$ROOT/conf/nginx.conf" -s stop 2> /dev/null || true
sleep 1
nohup fastcgi-mono-server4 /applications=/:"$ROOT/src/" /socket=tcp:127.0.0.1:9000 > .run/fastcgi.log 2>&1 &
nginx -p "$ROOT/.run/" -c "$ROOT/conf/nginx.conf"
URL=http://127.0.0.1:8080/EMR/EMRIPDiagnosisLog.aspx
for _ in $(seq 60); do curl -sf -o /dev/null "$URL" && break; sleep 1; done
echo "$URL"

if [ "$1" = test ]; then
    dotnet test tests/Tests.vbproj -nologo
fi
