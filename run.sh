#!/usr/bin/env bash
# Starts the OP Token Call Mapping page: installs what this machine lacks, builds, starts PostgreSQL,
# fastcgi-mono-server4 and nginx on 127.0.0.1, and stops what it started on Ctrl+C.
# PORT (default 8080) is the web port, FASTCGI_PORT (default 9000) the one between nginx and Mono.
# "./run.sh test" (what ./test.sh runs) reloads the database, runs the tests and stops.
set -euo pipefail
cd "$(dirname "$0")"
ROOT=$PWD PORT=${PORT:-8080} FASTCGI_PORT=${FASTCGI_PORT:-9000}

for tool in mono fastcgi-mono-server4 nginx x86_64-w64-mingw32-windres cpp pg_ctlcluster; do
  command -v "$tool" >/dev/null || MISSING=1
done
if [ -n "${MISSING:-}" ]; then
  apt-get update -qq
  DEBIAN_FRONTEND=noninteractive apt-get install -y -qq mono-devel mono-fastcgi-server4 nginx-light postgresql \
    binutils-mingw-w64-x86-64 cpp >/dev/null
fi
(cd src && npm ci --silent --no-audit --no-fund)
dotnet build src/App.vbproj -nologo -v q

STARTED=()
stop() {
  for pid in "${STARTED[@]}"; do kill "$pid" 2>/dev/null || true; done
  [ -n "${PG_STARTED:-}" ] && pg_ctlcluster 15 main stop || true
}
trap stop EXIT
trap 'exit 130' INT TERM

if ! pg_lsclusters -h | grep -q online; then pg_ctlcluster 15 main start; PG_STARTED=1; fi
psql_postgres() { su postgres -c "psql -qAt -v ON_ERROR_STOP=1 $*"; }
if [ "${1:-}" = test ]; then psql_postgres "-c 'DROP DATABASE IF EXISTS optoken WITH (FORCE)'"; fi
if [ -z "$(psql_postgres "-c \"SELECT 1 FROM pg_roles WHERE rolname = 'optoken'\"")" ]; then
  psql_postgres "-c \"CREATE ROLE optoken LOGIN PASSWORD 'optoken'\""
fi
if [ -z "$(psql_postgres "-c \"SELECT 1 FROM pg_database WHERE datname = 'optoken'\"")" ]; then
  psql_postgres "-c 'CREATE DATABASE optoken OWNER optoken'"
  PGPASSWORD=optoken psql -qh 127.0.0.1 -U optoken -d optoken -v ON_ERROR_STOP=1 -f src/App_Data/schema.sql
fi

mkdir -p logs
fastcgi-mono-server4 /applications=/:"$ROOT/src/" /socket=tcp:127.0.0.1:"$FASTCGI_PORT" >logs/fastcgi.log 2>&1 &
STARTED+=($!)
cat >logs/nginx.conf <<CONF
user root;
daemon off;
pid $ROOT/logs/nginx.pid;
error_log $ROOT/logs/nginx-error.log;
events {}
http {
  access_log off;
  charset utf-8;
  charset_types text/css application/javascript;
  client_body_temp_path $ROOT/logs;
  fastcgi_temp_path $ROOT/logs;
  server {
    listen 127.0.0.1:$PORT;
    root $ROOT/src;
    location / {
      include /etc/nginx/fastcgi_params;
      fastcgi_param PATH_INFO "";
      fastcgi_param SCRIPT_FILENAME \$document_root\$fastcgi_script_name;
      fastcgi_pass 127.0.0.1:$FASTCGI_PORT;
    }
  }
}
CONF
nginx -c "$ROOT/logs/nginx.conf" &
STARTED+=($!)

URL=http://127.0.0.1:$PORT
for _ in $(seq 120); do curl -sf "$URL/SignIn.axd" >/dev/null && break; sleep 1; done
if [ "${1:-}" = test ]; then
  dotnet build tests/Tests.vbproj -nologo -v q
  SITE_URL=$URL mono "$(find ~/.nuget/packages/xunit.runner.console/2.9.3 -name xunit.console.exe -path '*net472*')" \
    tests/bin/Tests.dll -parallel none
  exit
fi
echo "Sign in:  $URL/SignIn.axd?UserCode=DOCTOR&HoCode=GEN"
echo "The page: $URL/TV/TVOPTokenCallMapping.aspx"
echo "Ctrl+C stops it."
wait
