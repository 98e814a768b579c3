#!/bin/bash
# Starts the page: a PostgreSQL cluster with the schema loaded, fastcgi-mono-server4 serving src/
# and nginx in front of it, all on 127.0.0.1. "scripts/start.sh stop" stops what it started.
# Settings: WEB_PORT (8080), FCGI_PORT (9000), DB_PORT (5433, as in src/web.config), RUN_DIR.
set -e
ROOT=$(cd "$(dirname "$0")/.." && pwd)
RUN=${RUN_DIR:-/tmp/pkgbilling}
WEB_PORT=${WEB_PORT:-8080}
FCGI_PORT=${FCGI_PORT:-9000}
DB_PORT=${DB_PORT:-5433}
PGBIN=$(ls -d /usr/lib/postgresql/*/bin | sort -V | tail -1)
as_pg() { if [ "$(id -u)" = 0 ]; then runuser -u postgres -- "$@"; else "$@"; fi; }

if [ "$1" = stop ]; then
    [ -f "$RUN/nginx.pid" ] && nginx -c "$RUN/nginx.conf" -s stop 2>/dev/null || true
    [ -f "$RUN/fcgi.pid" ] && kill "$(cat "$RUN/fcgi.pid")" 2>/dev/null || true
    [ -d "$RUN/pg" ] && as_pg "$PGBIN/pg_ctl" -D "$RUN/pg" -m fast stop >/dev/null 2>&1 || true
    rm -f "$RUN/fcgi.pid"
    exit 0
fi

mkdir -p "$RUN"
chmod 755 "$RUN"
if [ "$(id -u)" = 0 ]; then chown postgres "$RUN"; fi
if [ ! -d "$RUN/pg" ]; then
    as_pg "$PGBIN/initdb" -D "$RUN/pg" -A trust -U postgres >/dev/null
    fresh=1
fi
as_pg "$PGBIN/pg_ctl" -D "$RUN/pg" -l "$RUN/pg.log" -w \
    -o "-p $DB_PORT -k $RUN -c listen_addresses=127.0.0.1" start >/dev/null
if [ -n "$fresh" ]; then
    psql -h 127.0.0.1 -p "$DB_PORT" -U postgres -q -c "CREATE DATABASE cas"
    psql -h 127.0.0.1 -p "$DB_PORT" -U postgres -d cas -q -v ON_ERROR_STOP=1 -f "$ROOT/src/App_Data/schema.sql"
fi

fastcgi-mono-server4 /applications=/:"$ROOT/src" /socket=tcp:127.0.0.1:$FCGI_PORT \
    > "$RUN/fcgi.log" 2>&1 &
echo $! > "$RUN/fcgi.pid"

cat > "$RUN/nginx.conf" <<CONF
daemon on;
pid $RUN/nginx.pid;
error_log $RUN/nginx-error.log;
events {}
http {
    access_log off;
    client_body_temp_path $RUN/body;
    client_body_buffer_size 4m;
    fastcgi_temp_path $RUN/fastcgi;
    include /etc/nginx/mime.types;
    server {
        listen 127.0.0.1:$WEB_PORT;
        root $ROOT/src;
        location /Scripts/ { }
        location / {
            fastcgi_pass 127.0.0.1:$FCGI_PORT;
            include /etc/nginx/fastcgi_params;
            fastcgi_param SCRIPT_FILENAME \$document_root\$fastcgi_script_name;
        }
    }
}
CONF
nginx -c "$RUN/nginx.conf"

for i in $(seq 1 60); do
    if curl -s -o /dev/null -w '%{http_code}' "http://127.0.0.1:$WEB_PORT/IP/IpPackageBilling.aspx" | grep -q 200; then
        echo "http://127.0.0.1:$WEB_PORT/IP/IpPackageBilling.aspx"
        exit 0
    fi
    sleep 2
done
echo "the page did not answer; see $RUN/fcgi.log and src/App_Data/ErrorLog.txt" >&2
exit 1
