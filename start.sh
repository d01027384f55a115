#!/bin/bash
# Builds the site and serves it at http://127.0.0.1:8080/ (fastcgi-mono-server4 behind nginx).
# With a command, runs it against the running site, then stops both servers.
set -e
root=$(cd "$(dirname "$0")" && pwd)
src=$root/src
dotnet build "$src/App.vbproj"
fastcgi-mono-server4 /applications=/:"$src" /socket=tcp:127.0.0.1:9000 &
mono_pid=$!
nginx -p "$src" -c "$root/nginx.conf" -g "daemon off; pid $src/obj/nginx.pid;" &
nginx_pid=$!
trap 'kill $mono_pid $nginx_pid 2>/dev/null' EXIT
for i in $(seq 60); do
    curl -sf http://127.0.0.1:8080/inscriptosrazumney.aspx > /dev/null && break
    sleep 1
done
if [ $# -eq 0 ]; then
    wait
else
    "$@"
fi
