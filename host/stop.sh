#!/usr/bin/env bash
# Stops what host/start.sh started: the site (nginx and fastcgi-mono-server4) and, unless --site is given, PostgreSQL.
root=$(cd "$(dirname "$0")/.." && pwd)
[ -f /tmp/billing-nginx.pid ] && nginx -p "$root/" -c host/nginx.conf -s stop
pkill -f 'fastcgi-mono-server4.exe' && sleep 1
[ "${1:-}" = --site ] || pg_ctlcluster 15 main stop
exit 0
