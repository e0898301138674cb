#!/usr/bin/env bash
# Starts the program on this machine: PostgreSQL with the schema, the build, the site on Mono behind nginx.
# Prints the page's address. Run as root; the Debian packages the README names must be installed.
set -euo pipefail
root=$(cd "$(dirname "$0")" && pwd)
port=${PORT:-8080}
run=/tmp/reorder-site
mkdir -p "$run"

pg_ctlcluster 15 main start 2>/dev/null || true
su postgres -c "psql -tAc \"SELECT 1 FROM pg_roles WHERE rolname = 'stores'\"" | grep -q 1 ||
  su postgres -c "psql -c \"CREATE ROLE stores LOGIN PASSWORD 'stores'\""
su postgres -c "psql -tAc \"SELECT 1 FROM pg_database WHERE datname = 'stores'\"" | grep -q 1 ||
  su postgres -c "psql -c 'CREATE DATABASE stores OWNER stores'"
PGPASSWORD=stores psql -q -h localhost -U stores -d stores -v ON_ERROR_STOP=1 -f "$root/src/App_Data/schema.sql"

(cd "$root/src" && npm install --no-audit --no-fund --silent && dotnet build -nologo -v q)

pkill -f "fastcgi-mono-server4.*tcp:127.0.0.1:9000" 2>/dev/null || true
[ -f "$run/nginx.pid" ] && kill "$(cat "$run/nginx.pid")" 2>/dev/null || true
sleep 1
export MONO_IOMAP=all
nohup fastcgi-mono-server4 /applications=/:"$root/src" /socket=tcp:127.0.0.1:9000 > "$run/mono.log" 2>&1 &
cat > "$run/nginx.conf" <<CONF
pid $run/nginx.pid;
error_log $run/nginx-error.log;
events {}
http {
  include /etc/nginx/mime.types;
  access_log off;
  client_body_temp_path $run/body;
  fastcgi_temp_path $run/fastcgi;
  server {
    listen 127.0.0.1:$port;
    root $root/src;
    location = /jqueryui/css/cupertino/jquery-ui-1.10.0.custom.css {
      alias $root/src/node_modules/jquery-ui/themes/cupertino/jquery-ui.css;
    }
    location /jqueryui/css/cupertino/images/ { alias $root/src/node_modules/jquery-ui/themes/cupertino/images/; }
    location /node_modules/ { }
    location ~ \.js$ { }
    location / {
      fastcgi_pass 127.0.0.1:9000;
      include /etc/nginx/fastcgi_params;
      fastcgi_param PATH_INFO "";
      fastcgi_param SCRIPT_FILENAME \$document_root\$fastcgi_script_name;
    }
  }
}
CONF
nginx -c "$run/nginx.conf"
url="http://127.0.0.1:$port/Indent/ReorderLevelSettings.aspx?Module=PH"
for i in $(seq 60); do
  curl -sf -o /dev/null "$url" && break
  sleep 1
done
echo "$url"
