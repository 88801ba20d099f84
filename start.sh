#!/usr/bin/env bash
# Builds and starts the Uniform Issue site: PostgreSQL with the schema and the sample data, Mono's FastCGI
# ASP.NET server and nginx in front of it. Prints the addresses and runs until stopped (Ctrl+C).
set -euo pipefail
cd "$(dirname "$0")"
root=$PWD
port=${PORT:-8080}
run=$root/.run
mkdir -p "$run/tmp"

[ -d node_modules ] || npm ci --no-audit --no-fund
dotnet build src/App.vbproj -nologo -v q
dotnet build stubs/Stubs.vbproj -nologo -v q

pg_ctlcluster 15 main start 2>/dev/null || true
pg() { su postgres -c "psql -q -tAc \"$1\""; }
[ "$(pg "SELECT 1 FROM pg_roles WHERE rolname = 'laundry'")" = 1 ] || pg "CREATE ROLE laundry LOGIN PASSWORD 'laundry'"
[ "$(pg "SELECT 1 FROM pg_database WHERE datname = 'laundry'")" = 1 ] || pg "CREATE DATABASE laundry OWNER laundry"
PGPASSWORD=laundry PGOPTIONS='-c client_min_messages=warning' psql -q -h localhost -U laundry -d laundry \
  -v ON_ERROR_STOP=1 -f src/App_Data/Laundry.sql -f stubs/SampleData.sql

cat > "$run/nginx.conf" <<CONF
daemon off;
user $(id -un) $(id -gn);
pid $run/nginx.pid;
error_log $run/nginx-error.log;
events {}
http {
  include /etc/nginx/mime.types;
  access_log off;
  client_body_temp_path $run/tmp/body;
  fastcgi_temp_path $run/tmp/fastcgi;
  proxy_temp_path $run/tmp/proxy;
  uwsgi_temp_path $run/tmp/uwsgi;
  scgi_temp_path $run/tmp/scgi;
  server {
    listen 127.0.0.1:$port;
    root $root/src;
    location ~ \.(aspx|axd)\$ {
      include /etc/nginx/fastcgi_params;
      fastcgi_param PATH_INFO "";
      fastcgi_param SCRIPT_FILENAME \$document_root\$fastcgi_script_name;
      fastcgi_pass 127.0.0.1:9000;
    }
    location /lib/ { alias $root/node_modules/; }
    location = /jqueryui/css/cupertino/jquery-ui-1.10.0.custom.css {
      alias $root/node_modules/jquery-ui-themes/themes/cupertino/jquery-ui.min.css;
    }
    location /jqueryui/css/cupertino/ { alias $root/node_modules/jquery-ui-themes/themes/cupertino/; }
    location = /CallingPage.html { alias $root/stubs/CallingPage.html; }
  }
}
CONF

trap 'kill $(jobs -p) 2>/dev/null' EXIT
fastcgi-mono-server4 /applications=/:"$root/src" /socket=tcp:127.0.0.1:9000 > "$run/mono.log" 2>&1 &
mono=$!
nginx -c "$run/nginx.conf" -p "$run" &
site=http://localhost:$port
until curl -sf -o /dev/null "$site/Login.aspx"; do
  kill -0 $mono 2>/dev/null || { cat "$run/mono.log"; exit 1; }
  sleep 1
done
echo "Calling page:       $site/CallingPage.html"
echo "Uniform Issue page: $site/Laundry/UnifromIssue.aspx"
wait
