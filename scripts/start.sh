#!/usr/bin/env bash
# Starts the Theatre Reception page on http://127.0.0.1:8080: PostgreSQL (when not running), the database
# (from db/schema.sql and stubs/sample-data.sql, when it does not exist), the build, fastcgi-mono-server4 and nginx.
# Run it again at will; "bash scripts/start.sh stop" stops what it started.
set -euo pipefail
root=$(cd "$(dirname "$0")/.." && pwd)
run=$root/.run
mkdir -p "$run/tmp"
alive() { [ -f "$1" ] && kill -0 "$(cat "$1")" 2>/dev/null; }
read -r pg_version pg_cluster pg_status < <(pg_lsclusters -h | awk 'NR == 1 {print $1, $2, $4}')

if [ "${1:-}" = "stop" ]; then
    alive "$run/nginx.pid" && kill "$(cat "$run/nginx.pid")"
    alive "$run/fastcgi.pid" && kill "$(cat "$run/fastcgi.pid")"
    rm -f "$run/nginx.pid" "$run/fastcgi.pid"
    if [ -f "$run/pg-started" ]; then pg_ctlcluster "$pg_version" "$pg_cluster" stop; rm -f "$run/pg-started"; fi
    echo "stopped"
    exit 0
fi

if [ "$pg_status" != "online" ]; then
    pg_ctlcluster "$pg_version" "$pg_cluster" start
    touch "$run/pg-started"
fi
psql_admin() { runuser -u postgres -- psql -v ON_ERROR_STOP=1 -q "$@"; }
if [ -z "$(psql_admin -tAc "SELECT 1 FROM pg_database WHERE datname = 'theatre'")" ]; then
    psql_admin -c "CREATE ROLE theatre LOGIN PASSWORD 'theatre'" 2>/dev/null || true
    psql_admin -c "CREATE DATABASE theatre OWNER theatre"
    cat "$root/db/schema.sql" "$root/stubs/sample-data.sql" | PGPASSWORD=theatre psql -v ON_ERROR_STOP=1 -q -h localhost -U theatre theatre > /dev/null
fi

dotnet build "$root/src/App.vbproj" -nologo -v q

if ! alive "$run/fastcgi.pid"; then
    nohup fastcgi-mono-server4 /applications=/:"$root/src/" /socket=tcp:127.0.0.1:9000 > "$run/fastcgi.log" 2>&1 &
    echo $! > "$run/fastcgi.pid"
fi
if ! alive "$run/nginx.pid"; then
    cat > "$run/nginx.conf" <<CONF
worker_processes 1;
pid $run/nginx.pid;
error_log $run/nginx-error.log;
events {}
http {
    access_log off;
    client_body_temp_path $run/tmp/body;
    proxy_temp_path $run/tmp/proxy;
    fastcgi_temp_path $run/tmp/fastcgi;
    uwsgi_temp_path $run/tmp/uwsgi;
    scgi_temp_path $run/tmp/scgi;
    server {
        listen 127.0.0.1:8080;
        root $root/src;
        location / {
            fastcgi_pass 127.0.0.1:9000;
            include /etc/nginx/fastcgi_params;
            fastcgi_param PATH_INFO "";
            fastcgi_param SCRIPT_FILENAME \$document_root\$fastcgi_script_name;
        }
    }
}
CONF
    nginx -c "$run/nginx.conf" -p "$run"
fi
for _ in $(seq 60); do
    curl -fs -o /dev/null http://127.0.0.1:8080/Login.aspx && break
    sleep 2
done
echo "http://127.0.0.1:8080/Theatre/TheaterReception.aspx"
