#!/bin/bash
# Starts MariaDB where it isn't running, creates the database and loads the schema where missing, builds the
# site and serves it on http://127.0.0.1:$PORT (8080 by default) until stopped: Mono's ASP.NET under
# fastcgi-mono-server4 behind nginx.
set -euo pipefail
cd "$(dirname "$0")"
top=$(pwd)
PORT=${PORT:-8080}
FASTCGI_PORT=${FASTCGI_PORT:-$((PORT + 1))}
run=$top/run/$PORT
mkdir -p "$run/tmp"

if ! mysqladmin ping >/dev/null 2>&1; then
    mkdir -p /run/mysqld && chown mysql:mysql /run/mysqld
    (mysqld_safe >/dev/null 2>&1 &)
    for i in $(seq 60); do mysqladmin ping >/dev/null 2>&1 && break; sleep 1; done
fi
mysql -e "CREATE DATABASE IF NOT EXISTS labaddendum;
          CREATE USER IF NOT EXISTS 'lab'@'127.0.0.1' IDENTIFIED BY 'lab';
          GRANT ALL ON labaddendum.* TO 'lab'@'127.0.0.1';"
mysql labaddendum -e "SELECT 1 FROM Addendum LIMIT 0" >/dev/null 2>&1 || mysql labaddendum < src/App_Data/Schema.sql

dotnet build src/App.vbproj -nologo -v:q

cat > "$run/nginx.conf" <<CONF
pid $run/nginx.pid;
error_log $run/nginx-error.log;
events {}
http {
    access_log off;
    client_body_temp_path $run/tmp/body;
    fastcgi_temp_path $run/tmp/fastcgi;
    proxy_temp_path $run/tmp/proxy;
    uwsgi_temp_path $run/tmp/uwsgi;
    scgi_temp_path $run/tmp/scgi;
    server {
        listen 127.0.0.1:$PORT;
        root $top/src;
        location / {
            include /etc/nginx/fastcgi_params;
            fastcgi_param PATH_INFO "";
            fastcgi_param SCRIPT_FILENAME \$document_root\$fastcgi_script_name;
            fastcgi_pass 127.0.0.1:$FASTCGI_PORT;
        }
    }
}
CONF

trap 'kill $(jobs -p) 2>/dev/null; wait' EXIT
trap 'exit 0' INT TERM
fastcgi-mono-server4 /applications=/:"$top/src/" /socket=tcp:127.0.0.1:$FASTCGI_PORT &
nginx -p "$run" -c "$run/nginx.conf" -g 'daemon off;' &
echo "Serving http://127.0.0.1:$PORT/ (sign in at /Login.aspx); Ctrl+C stops it."
wait
