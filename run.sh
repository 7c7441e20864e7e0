#!/bin/bash
# Installs what is missing, builds src/ and serves http://127.0.0.1:8080/PharmacyStore/ExpiryItem.aspx
# (Mono's fastcgi-mono-server4 behind nginx, data in PostgreSQL) until stopped.
# "bash run.sh test" serves it in the background, runs the tests against it and stops it.
set -e
cd "$(dirname "$0")"
ROOT=$PWD
RUN=$ROOT/.run
missing=""
for package in mono-devel mono-fastcgi-server4 nginx-light postgresql; do
    dpkg -s $package >/dev/null 2>&1 || missing="$missing $package"
done
if [ -n "$missing" ]; then
    apt-get update -q
    DEBIAN_FRONTEND=noninteractive apt-get install -y -q $missing
fi

read -r pgversion pgcluster pgport pgstatus rest < <(pg_lsclusters -h)
if [[ $pgstatus != online* ]]; then
    # A server that was killed leaves this lock behind, naming a process id that may be in use again.
    rm -f /var/run/postgresql/.s.PGSQL.$pgport.lock
    pg_ctlcluster "$pgversion" "$pgcluster" start
fi
cd /tmp
su postgres -c "psql -tAc \"SELECT 1 FROM pg_roles WHERE rolname = 'pharmacy'\"" | grep -q 1 ||
    su postgres -c "psql -c \"CREATE ROLE pharmacy LOGIN PASSWORD 'pharmacy'\""
su postgres -c "psql -tAc \"SELECT 1 FROM pg_database WHERE datname = 'pharmacy'\"" | grep -q 1 ||
    su postgres -c "createdb -O pharmacy pharmacy"
cd "$ROOT"
PGPASSWORD=pharmacy PGOPTIONS=--client-min-messages=warning psql -q -v ON_ERROR_STOP=1 -h 127.0.0.1 -U pharmacy -d pharmacy -f src/App_Data/PharmacyStore.sql

dotnet build src/App.vbproj -nologo -v q

mkdir -p "$RUN"
cat > "$RUN/nginx.conf" <<CONF
daemon off;
pid $RUN/nginx.pid;
error_log $RUN/nginx-error.log;
events {}
http {
    access_log off;
    client_body_temp_path $RUN;
    fastcgi_temp_path $RUN;
    server {
        listen 127.0.0.1:8080;
        root $ROOT/src;
        location / {
            include /etc/nginx/fastcgi_params;
            fastcgi_param PATH_INFO "";
            fastcgi_param SCRIPT_FILENAME \$document_root\$fastcgi_script_name;
            fastcgi_pass 127.0.0.1:9000;
        }
    }
}
CONF
fastcgi-mono-server4 /applications=/:"$ROOT/src" /socket=tcp:127.0.0.1:9000 > "$RUN/mono.log" 2>&1 &
MONO=$!
trap 'kill $MONO $NGINX 2>/dev/null' EXIT
if [ "$1" != test ]; then
    echo "Serving http://127.0.0.1:8080/PharmacyStore/ExpiryItem.aspx (Ctrl+C stops)"
    nginx -c "$RUN/nginx.conf"
    exit
fi
nginx -c "$RUN/nginx.conf" &
NGINX=$!
for i in $(seq 60); do
    curl -sf -m 10 -o /dev/null http://127.0.0.1:8080/PharmacyStore/ExpiryItem.aspx && break
    sleep 2
done
dotnet test tests/Tests.vbproj -nologo
