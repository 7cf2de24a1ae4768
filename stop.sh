#!/usr/bin/env bash
# Stops what ./start.sh started: nginx, fastcgi-mono-server4 and PostgreSQL.
cd "$(dirname "$0")"
[ -f .run/nginx.pid ] && nginx -p "$PWD/" -c deploy/nginx.conf -s stop
if [ -f .run/fastcgi.pid ]; then
    pid=$(cat .run/fastcgi.pid)
    kill "$pid" 2>/dev/null
    for _ in $(seq 50); do kill -0 "$pid" 2>/dev/null || break; sleep 0.2; done
fi
rm -f .run/fastcgi.pid
service postgresql stop
