#!/usr/bin/env bash
# Stops what ./start.sh started: nginx, fastcgi-mono-server4 and PostgreSQL.
cd "$(dirname "$0")"
[ -f .run/nginx.pid ] && nginx -p "$PWD/" -c deploy/nginx.conf -s stop
[ -f .run/fastcgi.pid ] && kill "$(cat .run/fastcgi.pid)" 2>/dev/null
rm -f .run/fastcgi.pid
service postgresql stop
