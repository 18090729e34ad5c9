#!/usr/bin/env bash
# Stops what host/start.sh started: the site (nginx and fastcgi-mono-server4) and, unless --site is given, PostgreSQL.
root=$(cd "$(dirname "$0")/.." && pwd)
[ -f /tmp/billing-nginx.pid ] && nginx -p "$root/" -c host/nginx.conf -s stop
if [ -f /tmp/billing-fastcgi.pid ]; then
    kill "$(cat /tmp/billing-fastcgi.pid)" 2>/dev/null && sleep 1
    rm -f /tmp/billing-fastcgi.pid
fi
[ "${1:-}" = --site ] || pg_ctlcluster 15 main stop
exit 0
