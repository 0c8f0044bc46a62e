#!/usr/bin/env bash
# Builds the site, starts PostgreSQL with the bag table, then fastcgi-mono-server4 and nginx on 127.0.0.1.
set -euo pipefail
cd "$(dirname "$0")"
dotnet build src/App.vbproj -nologo -v quiet

service postgresql start >/dev/null
until su postgres -c "pg_isready -q"; do sleep 1; done
if ! su postgres -c "psql -tAc \"SELECT 1 FROM pg_roles WHERE rolname = 'bloodbank'\"" | grep -q 1; then
    su postgres -c "psql -qc \"CREATE ROLE bloodbank LOGIN PASSWORD 'bloodbank'\""
fi
if ! su postgres -c "psql -tAc \"SELECT 1 FROM pg_database WHERE datname = 'bloodbank'\"" | grep -q 1; then
    su postgres -c "createdb -O bloodbank bloodbank"
fi
PGPASSWORD=bloodbank PGOPTIONS="-c client_min_messages=warning" psql -q -h 127.0.0.1 -U bloodbank -d bloodbank -f src/App_Data/schema.sql

pkill -f "fastcgi-mono-server4.exe .*/socket=tcp:127.0.0.1:9000" || true
nginx -p "$PWD/" -c nginx.conf -s stop 2>/dev/null || true
nohup fastcgi-mono-server4 /applications=/:"$PWD/src/" /socket=tcp:127.0.0.1:9000 >/tmp/bloodbank-fastcgi.log 2>&1 &
nginx -p "$PWD/" -c nginx.conf
url="http://127.0.0.1:8080/BloodBank/ConfirmBagDamageMarking.aspx"
for _ in $(seq 60); do
    curl -fs -o /dev/null "$url?BagNo=BB1001" && break
    sleep 1
done
echo "Serving $url?BagNo=BB1001"
