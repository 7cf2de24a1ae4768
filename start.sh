#!/usr/bin/env bash
# Builds the site, starts PostgreSQL (creating the role, the database and the schema when
# missing), fastcgi-mono-server4 and nginx on 127.0.0.1, and prints the page's address.
# Run as root. ./stop.sh stops them.
set -euo pipefail
cd "$(dirname "$0")"
mkdir -p .run

dotnet build src/App.vbproj -nologo -v q
dotnet build stubs/Login/Login.vbproj -nologo -v q

service postgresql start
runuser -u postgres -- psql -v ON_ERROR_STOP=1 -q <<'SQL'
SELECT 'CREATE ROLE cas LOGIN PASSWORD ''cas''' WHERE NOT EXISTS (SELECT FROM pg_roles WHERE rolname = 'cas')\gexec
SELECT 'CREATE DATABASE cas OWNER cas' WHERE NOT EXISTS (SELECT FROM pg_database WHERE datname = 'cas')\gexec
SQL
PGPASSWORD=cas PGOPTIONS="-c client_min_messages=warning" psql -h 127.0.0.1 -U cas -d cas -v ON_ERROR_STOP=1 -q -f db/schema.sql

nohup fastcgi-mono-server4 /applications=/:"$PWD/site" /socket=tcp:127.0.0.1:9000 > .run/fastcgi.log 2>&1 &
echo $! > .run/fastcgi.pid
nginx -p "$PWD/" -c deploy/nginx.conf

page="http://127.0.0.1:8080/DoctorIncentive/BillwiseIncentiveEditDetails.aspx"
# The site is up once the page answers; without a session it sends the browser to sign in.
for _ in $(seq 120); do
    kill -0 "$(cat .run/fastcgi.pid)" 2>/dev/null || break
    if [ "$(curl -s -o /dev/null -w '%{http_code}' "$page")" = 302 ]; then
        echo "The page: $page?billSlno=<bill serial number>&mType=<L|LR|R|O|OR|S>"
        exit 0
    fi
    sleep 1
done
echo "The site did not answer: see .run/fastcgi.log and .run/nginx-error.log" >&2
exit 1
