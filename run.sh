#!/bin/bash
# Builds the site and serves it on Mono (fastcgi-mono-server4 behind nginx) with PostgreSQL.
#   bash run.sh start   serves the page until stopped (Ctrl+C)
#   bash run.sh test    runs the tests against the started site, then stops what it started
set -euo pipefail
cd "$(dirname "$0")"
root=$PWD
port=${PORT:-8080}
fastcgi_port=${FASTCGI_PORT:-9000}

need=()
command -v mono >/dev/null || need+=(mono-devel)
command -v fastcgi-mono-server4 >/dev/null || need+=(mono-fastcgi-server4)
command -v nginx >/dev/null || need+=(nginx)
command -v pg_ctlcluster >/dev/null || need+=(postgresql)
if [ ${#need[@]} -gt 0 ]; then
    apt-get update -q
    DEBIAN_FRONTEND=noninteractive apt-get install -y -q "${need[@]}"
fi

dotnet build src

run=$(mktemp -d)
chmod 755 "$run"
fastcgi_pid=
stop_postgres=
cleanup() {
    [ -f "$run/nginx.pid" ] && kill "$(cat "$run/nginx.pid")" 2>/dev/null || true
    [ -n "$fastcgi_pid" ] && kill "$fastcgi_pid" 2>/dev/null || true
    [ -n "$stop_postgres" ] && pg_ctlcluster "$stop_postgres" main stop || true
}
trap cleanup EXIT

# The database: Debian's cluster, the role and database that Web.config names, and the schema.
pg_version=$(ls /usr/lib/postgresql | sort -V | tail -1)
if ! pg_lsclusters -h | grep -q "^$pg_version main .* online"; then
    pg_ctlcluster "$pg_version" main start
    stop_postgres=$pg_version
fi
as_postgres() { (cd / && runuser -u postgres -- "$@"); }
as_postgres psql -q -v ON_ERROR_STOP=1 -c \
    "DO \$\$ BEGIN IF NOT EXISTS (SELECT FROM pg_roles WHERE rolname = 'emr') THEN CREATE ROLE emr LOGIN PASSWORD 'emr'; END IF; END \$\$;"
as_postgres psql -tAc "SELECT 1 FROM pg_database WHERE datname = 'emr'" | grep -q 1 || as_postgres createdb -O emr emr
PGPASSWORD=emr psql -h localhost -U emr -d emr -q -v ON_ERROR_STOP=1 -f src/FutureProcedureRequests.sql

# The site: the application in src/ on fastcgi-mono-server4, and nginx in front of it.
cat > "$run/nginx.conf" <<CONF
pid $run/nginx.pid;
error_log $run/nginx-error.log;
events {}
http {
    access_log off;
    server {
        listen 127.0.0.1:$port;
        root $root/src;
        location / {
            include /etc/nginx/fastcgi_params;
            fastcgi_param SCRIPT_FILENAME \$document_root\$fastcgi_script_name;
            fastcgi_param PATH_INFO "";
            fastcgi_pass 127.0.0.1:$fastcgi_port;
        }
    }
}
CONF
fastcgi-mono-server4 /applications=/:"$root/src" /socket=tcp:127.0.0.1:$fastcgi_port > "$run/fastcgi.log" 2>&1 &
fastcgi_pid=$!
nginx -c "$run/nginx.conf" -p "$run"

url=http://127.0.0.1:$port/EMR/EMRFutureProcedureRequestsList.aspx
for _ in $(seq 60); do
    curl -sf -o /dev/null "$url" && break
    sleep 1
done

if [ "${1:-start}" = test ]; then
    SITE_URL=$url SITE_DIR=$root/src dotnet test tests
else
    echo "Serving $url (Ctrl+C stops)"
    wait
fi
