#!/usr/bin/env bash
# Starts the Lab Result Entry :: Cytology screen on 127.0.0.1: PostgreSQL with the schema loaded, the build,
# Mono's fastcgi server behind nginx. Prints the screen's URL.
#   ./start.sh         start (again) and print the URL
#   ./start.sh test    start, then build and run the tests against it
# Ports: HTTP_PORT (default 8080) for nginx, FCGI_PORT (default 9000) for fastcgi-mono-server4.
set -euo pipefail
cd "$(dirname "$0")"
root=$(pwd)
HTTP_PORT=${HTTP_PORT:-8080}
FCGI_PORT=${FCGI_PORT:-9000}
run=$root/.run
mkdir -p "$run"

# PostgreSQL: the system cluster, a login and a database for the screen, the schema on first start.
service postgresql start >/dev/null
for i in $(seq 1 30); do pg_isready -q -h 127.0.0.1 && break; sleep 1; done
admin() { (cd / && su postgres -c "psql -qtA -v ON_ERROR_STOP=1"); }
echo "SELECT 1 FROM pg_roles WHERE rolname = 'labresult'" | admin | grep -q 1 ||
  echo "CREATE ROLE labresult LOGIN PASSWORD 'labresult'" | admin
echo "SELECT 1 FROM pg_database WHERE datname = 'labresult'" | admin | grep -q 1 ||
  echo "CREATE DATABASE labresult OWNER labresult" | admin
export PGPASSWORD=labresult
if [ "$(psql -h 127.0.0.1 -U labresult -d labresult -qtA -c "SELECT to_regclass('testresult') IS NOT NULL")" != t ]; then
  psql -h 127.0.0.1 -U labresult -d labresult -q -v ON_ERROR_STOP=1 -f db/schema.sql
fi

# Build: the page's assembly and the stand-ins land in src/bin/.
dotnet build -nologo -v q src/App.vbproj
dotnet build -nologo -v q stubs/Stubs.vbproj

# Host: restart fastcgi-mono-server4 and nginx.
for p in fastcgi nginx; do
  if [ -f "$run/$p.pid" ]; then kill "$(cat "$run/$p.pid")" 2>/dev/null || true; rm -f "$run/$p.pid"; fi
done
sleep 1
nohup fastcgi-mono-server4 /applications=/:"$root/src" /socket=tcp:127.0.0.1:$FCGI_PORT \
  /logfile="$run/fastcgi.log" /loglevels=Standard >"$run/fastcgi.out" 2>&1 &
echo $! >"$run/fastcgi.pid"
cat >"$run/nginx.conf" <<CONF
daemon on;
pid $run/nginx.pid;
error_log $run/nginx-error.log;
events {}
http {
  include /etc/nginx/mime.types;
  access_log $run/nginx-access.log;
  client_body_temp_path $run/body;
  fastcgi_temp_path $run/fastcgi_temp;
  proxy_temp_path $run/proxy;
  uwsgi_temp_path $run/uwsgi;
  scgi_temp_path $run/scgi;
  server {
    listen 127.0.0.1:$HTTP_PORT;
    root $root/src;
    location /javascript/ { alias /usr/share/javascript/; }
    location / {
      include /etc/nginx/fastcgi_params;
      fastcgi_param SCRIPT_FILENAME \$document_root\$fastcgi_script_name;
      fastcgi_param PATH_INFO "";
      fastcgi_pass 127.0.0.1:$FCGI_PORT;
    }
  }
}
CONF
nginx -c "$run/nginx.conf"
url="http://127.0.0.1:$HTTP_PORT/LabResult/ResultCytology.aspx"
for i in $(seq 1 60); do
  [ "$(curl -s -o /dev/null -w '%{http_code}' "http://127.0.0.1:$HTTP_PORT/Login.aspx")" = 200 ] && break; sleep 1
done
echo "Lab Result Entry :: Cytology: $url?BmcSlno=…&bmcCnt=…&Mainpro=…&Subpro=…&ptType="

if [ "${1:-}" = test ]; then
  dotnet build -nologo -v q tests/Tests.vbproj
  export LAB_URL="http://127.0.0.1:$HTTP_PORT"
  set +e
  mono "$HOME/.nuget/packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe" tests/bin/Tests.dll | tee "$run/tests.log"
  status=${PIPESTATUS[0]}
  set -e
  sed -n 's/.*Total: \([0-9]*\), Errors: \([0-9]*\), Failed: \([0-9]*\), Skipped: \([0-9]*\),.*/\1 \2 \3 \4/p' "$run/tests.log" |
    awk '{ print $1 - $2 - $3 - $4 " passed, " $2 + $3 " failed, " $4 " skipped" }'
  exit "$status"
fi
