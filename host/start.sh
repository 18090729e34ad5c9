#!/usr/bin/env bash
# Installs what the machine lacks, starts PostgreSQL with the schema loaded, builds the site and serves it
# at http://127.0.0.1:8080/ through fastcgi-mono-server4 behind nginx, each on 127.0.0.1 only.
set -euo pipefail
root=$(cd "$(dirname "$0")/.." && pwd)
cd "$root"
missing=""
for pair in fastcgi-mono-server4:mono-fastcgi-server4 mono:mono-devel nginx:nginx-light pg_ctlcluster:postgresql \
    npm:npm curl:curl chromium:chromium chromedriver:chromium-driver; do
    command -v "${pair%%:*}" >/dev/null || missing="$missing ${pair#*:}"
done
if [ -n "$missing" ]; then
    apt-get update
    DEBIAN_FRONTEND=noninteractive apt-get install -y $missing
fi
npm ci --no-audit --no-fund
mkdir -p src/js
cp node_modules/jquery/dist/jquery.min.js src/js/
datepick=node_modules/kbw-datepick/dist/js
{ cat $datepick/jquery.plugin.js; echo; sed '1s/^\xEF\xBB\xBF//' $datepick/jquery.datepick.js; } >src/js/DateTimePicker.js

pg_ctlcluster 15 main status >/dev/null || pg_ctlcluster 15 main start -- -o "-c listen_addresses=127.0.0.1"
runuser -u postgres -- psql -tAc "select 1 from pg_roles where rolname = 'billing'" | grep -q 1 ||
    runuser -u postgres -- psql -qc "create role billing login password 'billing'"
runuser -u postgres -- psql -tAc "select 1 from pg_database where datname = 'billing'" | grep -q 1 ||
    runuser -u postgres -- createdb -O billing billing
PGPASSWORD=billing psql -h 127.0.0.1 -U billing -d billing -q -f src/App_Data/schema.sql

dotnet build src/App.vbproj
dotnet build stubs/Stubs.vbproj

bash host/stop.sh --site
nohup fastcgi-mono-server4 /applications=/:"$root/src" /socket=tcp:127.0.0.1:9000 >/tmp/billing-fastcgi.log 2>&1 &
echo $! >/tmp/billing-fastcgi.pid
nginx -p "$root/" -c host/nginx.conf
for attempt in $(seq 60); do
    curl -sf -o /dev/null http://127.0.0.1:8080/Login.aspx && exit 0
    sleep 1
done
echo "the site did not answer: see /tmp/billing-fastcgi.log" >&2
exit 1
