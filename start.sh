#!/usr/bin/env bash
# Installs what is missing, builds the site, starts PostgreSQL, fastcgi-mono-server4 and nginx,
# and prints the page's URL.
set -euo pipefail
cd "$(dirname "$0")"
root=$PWD

missing=""
for package in mono-complete mono-fastcgi-server4 nginx-light postgresql; do
    dpkg -s "$package" >/dev/null 2>&1 || missing="$missing $package"
done
command -v npm >/dev/null || missing="$missing npm"
if [ -n "$missing" ]; then
    apt-get update
    DEBIAN_FRONTEND=noninteractive apt-get install -y --no-install-recommends $missing
fi

npm install --no-audit --no-fund --silent
cp node_modules/jquery/jquery.js src/jqueryui/js/jquery-1.9.0.js
dotnet build src/App.vbproj -nologo -v q

version=$(pg_lsclusters -h | awk '$2 == "main" { print $1; exit }')
pg_ctlcluster "$version" main status >/dev/null || pg_ctlcluster "$version" main start
as_postgres() { runuser -u postgres -- psql -v ON_ERROR_STOP=1 -tAc "$1"; }
[ -n "$(as_postgres "SELECT 1 FROM pg_roles WHERE rolname = 'emr'")" ] || as_postgres "CREATE ROLE emr LOGIN PASSWORD 'emr'"
if [ -z "$(as_postgres "SELECT 1 FROM pg_database WHERE datname = 'emr'")" ]; then
    as_postgres "CREATE DATABASE emr OWNER emr"
    PGPASSWORD=emr psql -q -v ON_ERROR_STOP=1 -h 127.0.0.1 -U emr -d emr -f src/App_Data/schema.sql
fi

mkdir -p run
[ -f run/fastcgi.pid ] && kill "$(cat run/fastcgi.pid)" 2>/dev/null && sleep 1
nohup fastcgi-mono-server4 /applications=/:"$root/src" /socket=tcp:127.0.0.1:9000 >run/fastcgi.log 2>&1 &
echo $! >run/fastcgi.pid
if [ -f run/nginx.pid ] && kill -0 "$(cat run/nginx.pid)" 2>/dev/null; then
    nginx -p "$root/" -c nginx.conf -s reload
else
    nginx -p "$root/" -c nginx.conf
fi

url=http://127.0.0.1:8080/EMR/PatientReferenceHistory.aspx
for _ in $(seq 60); do
    curl -fs -o /dev/null "$url" && break
    sleep 1
done
curl -fs -o /dev/null "$url"
echo "The page is served at $url?PT_NO=<patient number>&MenuName=Reference%20History"
