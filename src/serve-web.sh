#!/usr/bin/env bash
# Serves the Web Forms page in src/Sample1 on 127.0.0.1:$WEB_PORT (default 8080): Mono's
# fastcgi-mono-server4 runs the ASP.NET application, nginx in front of it. Stops both on TERM.
set -e
web=$(cd "$(dirname "$0")/Sample1" && pwd)
run=$(mktemp -d)
trap 'kill $(jobs -p) 2>/dev/null; rm -rf "$run"' EXIT
trap 'exit' TERM INT
cat > "$run/nginx.conf" <<CONF
daemon off;
user root;
pid $run/nginx.pid;
error_log stderr;
events {}
http {
  access_log off;
  server {
    listen 127.0.0.1:${WEB_PORT:-8080};
    root $web;
    location / {
      include /etc/nginx/fastcgi.conf;
      fastcgi_pass unix:$run/fastcgi.sock;
    }
  }
}
CONF
fastcgi-mono-server4 --applications=/:"$web" --socket=unix:"$run/fastcgi.sock" &
nginx -c "$run/nginx.conf" &
wait
