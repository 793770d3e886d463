#!/usr/bin/env bash
# Builds and serves the intra-bank transfer page: fastcgi-mono-server4 on src/ behind nginx on 127.0.0.1.
#   ./site.sh start   build, then serve on port $PORT (8080 by default)
#   ./site.sh stop    stop the site that start started
#   ./site.sh test    build, serve on port $TEST_PORT (8081 by default), run the tests, then stop that site
set -euo pipefail
cd "$(dirname "$0")"
root=$PWD

build() {
    dotnet build src/App.vbproj -nologo -v q
}

serve() { # port, run folder
    local port=$1 run=$2
    stop_site "$run"
    mkdir -p "$run"
    sed -e "s|@PORT@|$port|g" -e "s|@ROOT@|$root/src|g" -e "s|@RUN@|$run|g" nginx.conf > "$run/nginx.conf"
    setsid fastcgi-mono-server4 --applications=/:"$root/src" --socket=unix:"$run/fastcgi.sock" \
        > "$run/fastcgi.log" 2>&1 < /dev/null &
    echo $! > "$run/fastcgi.pid"
    nginx -c "$run/nginx.conf" -p "$run" -e "$run/nginx-error.log"
    for _ in $(seq 120); do
        if curl -sf -o /dev/null "http://127.0.0.1:$port/SignIn.axd"; then
            echo "Site at http://127.0.0.1:$port/SignIn.axd"
            return 0
        fi
        sleep 1
    done
    echo "The site did not start; see $run/fastcgi.log" >&2
    stop_site "$run"
    return 1
}

stop_site() { # run folder
    local run=$1
    if [ -f "$run/nginx.pid" ]; then nginx -c "$run/nginx.conf" -p "$run" -e "$run/nginx-error.log" -s stop || true; fi
    if [ -f "$run/fastcgi.pid" ]; then kill "$(cat "$run/fastcgi.pid")" 2> /dev/null || true; fi
    rm -f "$run/nginx.pid" "$run/fastcgi.pid" "$run/fastcgi.sock"
}

case "${1:-}" in
    start)
        build
        serve "${PORT:-8080}" "$root/.run/site"
        ;;
    stop)
        stop_site "$root/.run/site"
        ;;
    test)
        build
        dotnet build tests/Tests.vbproj -nologo -v q
        port=${TEST_PORT:-8081}
        serve "$port" "$root/.run/test"
        trap 'stop_site "$root/.run/test"' EXIT
        packages=${NUGET_PACKAGES:-$HOME/.nuget/packages}
        SITE_URL="http://127.0.0.1:$port/" mono "$packages/xunit.runner.console/2.9.3/tools/net472/xunit.console.exe" tests/bin/Tests.dll
        ;;
    *)
        echo "usage: $0 start|stop|test" >&2
        exit 2
        ;;
esac
