#!/usr/bin/env bash
# ./run.sh start | stop | test
#   start: builds the site, starts PostgreSQL (the hospital database; the schema is loaded on first start),
#          the Mono FastCGI server and nginx, and prints the URL to open.
#   stop:  stops them.
#   test:  start, the tests, stop.
set -euo pipefail
root=$(cd "$(dirname "$0")" && pwd)
run=$root/.run
pgdata=/tmp/billwise-incentive-pg
pg() { runuser -u postgres -- "$(ls -d /usr/lib/postgresql/*/bin | tail -n 1)/$@"; }

start() {
    mkdir -p "$run"
    [ -d "$root/src/node_modules" ] || npm ci --prefix "$root/src" --silent
    dotnet build "$root/src/App.vbproj" -nologo -v quiet
    if [ ! -d "$pgdata" ]; then
        install -d -o postgres "$pgdata"
        pg initdb -D "$pgdata" -U postgres --auth=trust >/dev/null
    fi
    pg pg_ctl -D "$pgdata" -o "-h 127.0.0.1 -p 55432 -k $pgdata" -l "$pgdata/log" -w start >/dev/null
    if [ -z "$(psql -h 127.0.0.1 -p 55432 -U postgres -Atc "Select 1 From pg_database Where datname = 'hospital'")" ]; then
        psql -h 127.0.0.1 -p 55432 -U postgres -qc "Create Database hospital"
        psql -h 127.0.0.1 -p 55432 -U postgres -d hospital -q -v ON_ERROR_STOP=1 -f "$root/src/App_Data/Schema.sql"
    fi
    setsid fastcgi-mono-server4 /applications=/:"$root/src" /socket=tcp:127.0.0.1:9091 >"$run/fastcgi.log" 2>&1 &
    echo $! >"$run/fastcgi.pid"
    nginx -p "$root/" -c nginx.conf
    for i in $(seq 60); do curl -sf -o /dev/null http://127.0.0.1:8080/Login.aspx && break; sleep 1; done
    echo "Open http://127.0.0.1:8080/Login.aspx?user=admin"
}

stop() {
    [ -f "$run/nginx.pid" ] && nginx -p "$root/" -c nginx.conf -s stop 2>/dev/null || true
    [ -f "$run/fastcgi.pid" ] && kill -- -"$(cat "$run/fastcgi.pid")" 2>/dev/null || true
    rm -f "$run/fastcgi.pid"
    pg pg_ctl -D "$pgdata" -m fast stop >/dev/null 2>&1 || true
}

case "${1:-}" in
    start) start ;;
    stop) stop ;;
    test) trap stop EXIT; start; dotnet test "$root/tests/Tests.vbproj" ;;
    *) echo "usage: $0 start|stop|test" >&2; exit 2 ;;
esac
