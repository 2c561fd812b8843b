#!/usr/bin/env bash
# Builds the site and (re)starts it at http://127.0.0.1:8080/Add.aspx; "./start.sh stop" stops it.
set -e
cd "$(dirname "$0")"
mkdir -p run
[ -f run/nginx.pid ] && nginx -p "$PWD" -c stubs/nginx.conf -s stop || true
[ -f run/mono.pid ] && kill "$(cat run/mono.pid)" 2>/dev/null || true
rm -f run/*.pid
[ "$1" = stop ] && exit 0
dotnet build src/App.vbproj -nologo -v q
[ -f src/App_Data/security.db ] || sqlite3 src/App_Data/security.db < src/App_Data/schema.sql
npm ci --silent && mkdir -p src/App_JScript && cp node_modules/jquery/dist/jquery.min.js src/App_JScript/jquery-3.4.1.min.js
PATH="$PWD/stubs:$PATH" setsid fastcgi-mono-server4 /applications=/:"$PWD/src" /socket=tcp:127.0.0.1:9000 > run/mono.log 2>&1 &
echo $! > run/mono.pid
nginx -p "$PWD" -c stubs/nginx.conf
for i in $(seq 120); do
  [ "$(curl -s -o /dev/null -w '%{http_code}' -u admin:admin http://127.0.0.1:8080/Add.aspx)" = 200 ] && exit 0
  sleep 1
done
echo "the site did not answer; see run/" >&2; exit 1
