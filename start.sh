#!/bin/bash
# Builds the site and starts it on 127.0.0.1: PostgreSQL with the schema and the stand-in data of stubs/ loaded
# afresh, the Mono FastCGI host and nginx. PORT (default 8080) is the web port, FCGI_PORT (default 9000) the host's.
set -euo pipefail
cd "$(dirname "$0")"
PORT=${PORT:-8080}
FCGI_PORT=${FCGI_PORT:-9000}
dotnet build src/App.vbproj -c Release -nologo -v:q

pg_ctlcluster 15 main start >/dev/null 2>&1 || true
su postgres -c "psql -q -v ON_ERROR_STOP=1" <<'SQL'
DROP DATABASE IF EXISTS pharmacy WITH (FORCE);
DROP ROLE IF EXISTS pharmacy;
CREATE ROLE pharmacy LOGIN PASSWORD 'pharmacy';
CREATE DATABASE pharmacy OWNER pharmacy;
SQL
PGPASSWORD=pharmacy psql -q -h 127.0.0.1 -U pharmacy -d pharmacy -v ON_ERROR_STOP=1 -f src/Database/schema.sql -f stubs/data.sql > /dev/null

for pid in build/fastcgi.pid build/nginx.pid; do
    if [ -f $pid ]; then kill "$(cat $pid)" 2>/dev/null || true; rm -f $pid; fi
done
sleep 1
setsid nohup fastcgi-mono-server4 /applications=/:"$PWD/build/site" /socket=tcp:127.0.0.1:$FCGI_PORT > build/fastcgi.log 2>&1 &
echo $! > build/fastcgi.pid
sed -e "s|@PORT@|$PORT|; s|@FCGI_PORT@|$FCGI_PORT|; s|@SITE@|$PWD/build/site|" src/Host/nginx.conf > build/nginx.conf
nginx -c "$PWD/build/nginx.conf" -p "$PWD/build"

URL="http://127.0.0.1:$PORT/Pharmacy/DepartmentReturn.aspx"
for i in $(seq 60); do
    curl -sf -o /dev/null "http://127.0.0.1:$PORT/SignIn.ashx" && break
    sleep 1
done
echo "$URL"
