#!/usr/bin/env bash
# Builds the page and its stand-ins, creates the database from its schema when it is missing, and
# serves the site with fastcgi-mono-server4 behind nginx on 127.0.0.1:$PORT (default 8080; Mono
# listens on FCGI_PORT, default PORT+1). Prints the page's URL. "./start.sh stop" stops both.
set -euo pipefail
cd "$(dirname "$0")"
root=$PWD
PORT=${PORT:-8080}
FCGI_PORT=${FCGI_PORT:-$((PORT + 1))}
run=$root/run/$PORT

stop() {
    for name in nginx fastcgi; do
        if [ -f "$run/$name.pid" ]; then kill "$(cat "$run/$name.pid")" 2>/dev/null || true; rm -f "$run/$name.pid"; fi
    done
}
stop
[ "${1:-}" = stop ] && exit 0

dotnet build stubs/Stubs.vbproj -nologo -v q
[ node_modules/.package-lock.json -nt package-lock.json ] || npm ci --no-audit --no-fund
mkdir -p App_Data "$run/tmp"
[ -f App_Data/cas.db ] || cat src/Schema.sql stubs/SampleData.sql | sqlite3 App_Data/cas.db

setsid fastcgi-mono-server4 /applications=/:"$root"/ /socket=tcp:127.0.0.1:"$FCGI_PORT" \
    </dev/null >"$run/fastcgi.log" 2>&1 &
echo $! >"$run/fastcgi.pid"
cat >"$run/nginx.conf" <<EOF
pid $run/nginx.pid;
error_log $run/nginx-error.log;
events {}
http {
    access_log off;
    # No body limit of nginx's own: a large ward list posts megabytes, and ASP.NET's
    # maxRequestLength sets the limit, as under IIS.
    client_max_body_size 0;
    client_body_temp_path $run/tmp/body;
    fastcgi_temp_path $run/tmp/fastcgi;
    proxy_temp_path $run/tmp/proxy;
    uwsgi_temp_path $run/tmp/uwsgi;
    scgi_temp_path $run/tmp/scgi;
    server {
        listen 127.0.0.1:$PORT;
        # ASP.NET's own folders are not served, as under IIS.
        location ~ ^/(App_Data|bin)/ { return 404; }
        location / {
            include /etc/nginx/fastcgi_params;
            fastcgi_param SCRIPT_FILENAME \$document_root\$fastcgi_script_name;
            fastcgi_param PATH_INFO "";
            fastcgi_pass 127.0.0.1:$FCGI_PORT;
        }
    }
}
EOF
nginx -c "$run/nginx.conf" -p "$run" </dev/null >"$run/nginx.out" 2>&1

url=http://127.0.0.1:$PORT/HK/UserGroupWiseSettings.aspx
for _ in $(seq 120); do
    if [ "$(curl -s -o /dev/null -w '%{http_code}' "$url")" = 302 ]; then echo "$url"; exit 0; fi
    sleep 1
done
echo "The site did not answer; see $run/fastcgi.log" >&2
exit 1
