#!/bin/bash
# Serves the site at http://127.0.0.1:$PORT/ (default 8080): fastcgi-mono-server4 on
# 127.0.0.1:$FASTCGI_PORT (default 9000) behind nginx, both in the foreground; Ctrl-C stops both.
cd "$(dirname "$0")"
PORT=${PORT:-8080}
FASTCGI_PORT=${FASTCGI_PORT:-9000}
run=$(mktemp -d)
sed -e "s|@PORT@|$PORT|" -e "s|@FASTCGI_PORT@|$FASTCGI_PORT|" -e "s|@SITE@|$PWD/site|" nginx.conf > "$run/nginx.conf"
fastcgi-mono-server4 /applications=/:"$PWD/site" /socket=tcp:127.0.0.1:"$FASTCGI_PORT" &
mono=$!
nginx -p "$run" -e stderr -c "$run/nginx.conf" -g "daemon off; pid $run/nginx.pid;" &
web=$!
trap 'kill $mono $web 2>/dev/null' INT TERM EXIT
wait -n
