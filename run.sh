#!/usr/bin/env bash
# Sets up and runs the emergency access page on this machine (Debian, as root).
#   ./run.sh test    set-up, start the site, run the tests, stop the site
#   ./run.sh start   set-up, then start the site at http://127.0.0.1:8080/admin/emergencyaccess/default.aspx
#   ./run.sh stop    stop the site
# The set-up installs what is missing, starts PostgreSQL, creates the database anew from
# db/schema.sql and builds the page into site/bin.
set -euo pipefail
cd "$(dirname "$0")"
root=$PWD
run=$root/.run
url=http://127.0.0.1:8080/admin/emergencyaccess/default.aspx

setup() {
    local missing=""
    for package in mono-complete mono-fastcgi-server4 nginx-light postgresql binutils-mingw-w64-x86-64; do
        dpkg -s "$package" > /dev/null 2>&1 || missing="$missing $package"
    done
    if [ -n "$missing" ]; then
        apt-get update -q
        DEBIAN_FRONTEND=noninteractive apt-get install -y -q $missing
    fi
    # A server that was killed leaves its socket lock behind, naming a process that may not be gone yet.
    pg_ctlcluster 15 main start 2> /dev/null || pg_ctlcluster 15 main status > /dev/null || {
        rm -f /var/run/postgresql/.s.PGSQL.5432.lock
        pg_ctlcluster 15 main start
    }
    su postgres -c "psql -q -v ON_ERROR_STOP=1" <<'SQL'
DROP DATABASE IF EXISTS emergencyaccess;
DROP ROLE IF EXISTS emergencyaccess;
CREATE ROLE emergencyaccess LOGIN PASSWORD 'emergencyaccess-pass';
CREATE DATABASE emergencyaccess OWNER emergencyaccess;
SQL
    PGPASSWORD=emergencyaccess-pass psql -q -v ON_ERROR_STOP=1 -h 127.0.0.1 -U emergencyaccess -d emergencyaccess -f db/schema.sql
    dotnet build src/App.vbproj -nologo -v q
}

start() {
    mkdir -p "$run"
    printf 'admin:%s\nuser:%s\n' "$(openssl passwd -apr1 admin-pass)" "$(openssl passwd -apr1 user-pass)" > "$run/htpasswd"
    sed -e "s|@ROOT@|$root|g" -e "s|@RUN@|$run|g" host/nginx.conf > "$run/nginx.conf"
    nohup fastcgi-mono-server4 /applications=/:"$root/site/" /socket=tcp:127.0.0.1:9123 > "$run/mono.log" 2>&1 &
    echo $! > "$run/mono.pid"
    nginx -c "$run/nginx.conf"
    for _ in $(seq 120); do
        [ "$(curl -s -o /dev/null -w '%{http_code}' -u admin:admin-pass "$url")" = 200 ] && { echo "The page answers at $url"; return; }
        sleep 1
    done
    echo "The page does not answer; see $run/mono.log" >&2
    return 1
}

stop() {
    [ -f "$run/nginx.pid" ] && nginx -c "$run/nginx.conf" -s quit 2> /dev/null || true
    [ -f "$run/mono.pid" ] && kill "$(cat "$run/mono.pid")" 2> /dev/null || true
    rm -f "$run/nginx.pid" "$run/mono.pid"
}

case "${1:-}" in
    test) stop; setup; start; trap stop EXIT; dotnet test tests/App.Tests -nologo ;;
    start) stop; setup; start ;;
    stop) stop ;;
    *) echo "usage: $0 test|start|stop" >&2; exit 2 ;;
esac
