#!/usr/bin/env bash
# ./run.sh       installs what is missing, sets up the database, builds and serves
#                http://127.0.0.1:8080/Laundry/IssueAndReceipts.aspx until interrupted.
# ./run.sh test  the same, then runs the tests against the running site and stops.
set -euo pipefail
cd "$(dirname "$0")"
root=$PWD

missing=""
for pair in mono:mono-devel fastcgi-mono-server4:mono-fastcgi-server4 nginx:nginx pg_ctlcluster:postgresql; do
    command -v "${pair%%:*}" >/dev/null || missing="$missing ${pair#*:}"
done
if [ -n "$missing" ]; then
    apt-get update
    DEBIAN_FRONTEND=noninteractive apt-get install -y $missing
fi
[ -d node_modules/jquery ] || npm install --no-audit --no-fund

# PostgreSQL: the machine's first cluster, the laundry role and database, the schema.
[ -n "$(pg_lsclusters -h)" ] || pg_createcluster "$(ls /usr/lib/postgresql | sort -n | tail -1)" main
read -r pgver pgcluster _ <<<"$(pg_lsclusters -h | head -1)"
pgstarted=""
if ! pg_ctlcluster "$pgver" "$pgcluster" status >/dev/null; then
    pg_ctlcluster "$pgver" "$pgcluster" start
    pgstarted=1
fi
aspostgres() { runuser -u postgres -- "$@"; }
aspostgres psql -qAtc "SELECT 1 FROM pg_roles WHERE rolname = 'laundry'" | grep -q 1 ||
    aspostgres psql -qc "CREATE ROLE laundry LOGIN PASSWORD 'laundry'"
aspostgres psql -qAtc "SELECT 1 FROM pg_database WHERE datname = 'laundry'" | grep -q 1 ||
    aspostgres createdb -O laundry laundry
PGPASSWORD=laundry PGOPTIONS='-c client_min_messages=warning' \
    psql -h 127.0.0.1 -U laundry -d laundry -q -v ON_ERROR_STOP=1 -f src/schema.sql

# Build into site/bin (with the tests for ./run.sh test); copy the scripts served from
# outside the repository into site/Scripts.
project=src/App.vbproj
if [ "${1:-}" = test ]; then project=tests/Tests.vbproj; fi
dotnet build "$project" -nologo -v q
mkdir -p site/Scripts .run
cp node_modules/jquery/dist/jquery.min.js site/Scripts/jquery-1.6.4.min.js
cp node_modules/jquery/dist/jquery.js site/Scripts/jquery-1.6.4.js
cp stubs/jsDate.js site/Scripts/jsDate.js

fastcgi-mono-server4 --applications=/:"$root/site" --socket=tcp:127.0.0.1:9000 >.run/fastcgi.log 2>&1 &
fastcgi=$!
nginx -p "$root/" -c nginx.conf -g 'daemon off;' &
web=$!
stop() {
    kill "$web" "$fastcgi" 2>/dev/null || true
    wait "$web" "$fastcgi" 2>/dev/null || true
    [ -z "$pgstarted" ] || pg_ctlcluster "$pgver" "$pgcluster" stop
}
trap stop EXIT
for _ in $(seq 60); do
    curl -fs -o /dev/null http://127.0.0.1:8080/Login.aspx && break
    sleep 1
done

if [ "${1:-}" = test ]; then
    dotnet test tests/Tests.vbproj --no-build -nologo
else
    echo "Serving http://127.0.0.1:8080/Laundry/IssueAndReceipts.aspx (Ctrl+C stops)"
    wait "$web"
fi
