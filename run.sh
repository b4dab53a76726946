#!/bin/bash
# Builds and starts the site on 127.0.0.1:8080: the web-service stand-in (stubs/), Mono's FastCGI
# server with http_proxy pointing at it and stubs/ first on its PATH, and nginx in front.
#   ./run.sh start   builds and starts everything (what README calls the start command)
#   ./run.sh test    start, then the tests
#   ./run.sh stop    ends what start began
set -euo pipefail
cd "$(dirname "$0")"
root=$PWD
site_port=8080
fastcgi_port=9000
proxy_port=8099 # the web-service stand-in, which the site's SOAP calls reach as their HTTP proxy
run=/tmp/wd02-run

stop() {
    for f in "$run"/*.pid; do
        if [ -e "$f" ]; then kill "$(cat "$f")" 2>/dev/null || true; rm -f "$f"; fi
    done
}

start() {
    stop
    mkdir -p "$run"
    dotnet build src -nologo -v q
    dotnet build stubs -nologo -v q
    dotnet stubs/bin/ServiceStandIn.dll $proxy_port >"$run/stub.log" 2>&1 &
    echo $! >"$run/stub.pid"
    PATH="$root/stubs:$PATH" http_proxy=http://127.0.0.1:$proxy_port no_proxy=127.0.0.1,localhost \
        fastcgi-mono-server4 /applications=/:"$root/src/" /socket=tcp:127.0.0.1:$fastcgi_port >"$run/fastcgi.log" 2>&1 &
    echo $! >"$run/fastcgi.pid"
    cat >"$run/nginx.conf" <<CONF
worker_processes 1;
pid $run/nginx.pid;
error_log $run/nginx.log;
events {}
http {
    access_log off;
    client_body_temp_path $run/body;
    server {
        listen 127.0.0.1:$site_port;
        root $root/src;
        location / {
            include /etc/nginx/fastcgi.conf;
            fastcgi_param PATH_INFO "";
            fastcgi_pass 127.0.0.1:$fastcgi_port;
        }
    }
}
CONF
    nginx -c "$run/nginx.conf"
    # The first request compiles the pages, which takes a while.
    for _ in $(seq 120); do
        curl -sf -o /dev/null "http://127.0.0.1:$site_port/google1.aspx" && { echo "site: http://127.0.0.1:$site_port/"; return 0; }
        sleep 1
    done
    echo "the site did not answer; see $run/*.log" >&2
    return 1
}

case "${1:-}" in
    start) start ;;
    stop) stop ;;
    test)
        trap stop EXIT
        start
        dotnet build tests -nologo -v q
        SITE=http://127.0.0.1:$site_port/ http_proxy=http://127.0.0.1:$proxy_port no_proxy=127.0.0.1,localhost \
            dotnet test tests --no-build
        ;;
    *) echo "usage: $0 start|test|stop" >&2; exit 2 ;;
esac
