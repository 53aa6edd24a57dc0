#!/usr/bin/env bash
# Builds the page, lays out the site in site/, starts PostgreSQL with the schema and sample data (anew),
# the Mono FastCGI server and nginx on 127.0.0.1, and prints the page's URL for a sample admitted patient.
set -euo pipefail
cd "$(dirname "$0")"
dotnet build src/App.vbproj -nologo -v q
npm ci --no-audit --no-fund --loglevel=error

rm -rf site && mkdir -p site/bin site/NS site/CSS site/jqueryui/js .run
cp src/web.config site/
cp -r src/Img site/
cp src/bin/Debug/net48/*.dll site/bin/
cp node_modules/jquery/dist/jquery.min.js site/jqueryui/js/
cp node_modules/jquery-datetimepicker/build/jquery.datetimepicker.full.js site/jqueryui/js/jquery.datetimepicker.js
cp node_modules/jquery-datetimepicker/jquery.datetimepicker.css site/CSS/

pg_ctlcluster 15 main status > /dev/null || pg_ctlcluster 15 main start
if [ -z "$(su postgres -c "psql -tAc \"SELECT 1 FROM pg_roles WHERE rolname = 'mediware'\"")" ]; then
    su postgres -c "psql -qc \"CREATE ROLE mediware LOGIN PASSWORD 'mediware'\"" && su postgres -c "createdb -O mediware mediware"
fi
PGPASSWORD=mediware PGOPTIONS="-c client_min_messages=warning" psql -h 127.0.0.1 -U mediware -d mediware -q -v ON_ERROR_STOP=1 -f src/schema.sql

[ -f .run/nginx.pid ] && nginx -p "$PWD/" -c "$PWD/nginx.conf" -s stop && sleep 1
pkill -f "fastcgi-mono-server4.exe /applications=/:$PWD/site" && sleep 1
setsid fastcgi-mono-server4 /applications=/:"$PWD/site" /socket=tcp:127.0.0.1:9000 /logfile="$PWD/.run/fastcgi.log" < /dev/null > .run/fastcgi.out 2>&1 &
nginx -p "$PWD/" -c "$PWD/nginx.conf"

url="http://127.0.0.1:8080/NS/PathologyRequest.aspx?Pt_No=P1001&IpNo=IP5001&AdmitDate=01/12/2026&DoCode=D01"
for _ in $(seq 60); do
    curl -sf -o /dev/null "$url" && { echo "$url"; exit 0; }
    sleep 1
done
echo "start: the page did not answer; see .run/" >&2
exit 1
