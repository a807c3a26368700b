#!/usr/bin/env bash
# Serves a built site on 127.0.0.1: serve.sh SITE_ROOT PORT
# fastcgi-mono-server4 runs the site on PORT+1, and nginx answers on PORT and hands every request
# to it. Both stop when this script is stopped.
set -eu
site=$(readlink -f "$1")
port=$2
run=$(mktemp -d)
cat > "$run/nginx.conf" <<CONF
daemon off;
pid $run/nginx.pid;
error_log $run/error.log;
events {}
http {
    access_log off;
    client_body_temp_path $run;
    fastcgi_temp_path $run;
    server {
        listen 127.0.0.1:$port;
        root $site;
        location / {
            fastcgi_pass 127.0.0.1:$((port + 1));
            include /etc/nginx/fastcgi_params;
            fastcgi_param PATH_INFO "";
            fastcgi_param SCRIPT_FILENAME \$document_root\$fastcgi_script_name;
        }
    }
}
CONF
fastcgi-mono-server4 /applications=/:"$site"/ /socket=tcp:127.0.0.1:$((port + 1)) > "$run/mono.log" 2>&1 &
mono=$!
nginx -p "$run" -c "$run/nginx.conf" &
web=$!
trap 'kill $mono $web 2>/dev/null; rm -rf "$run"' EXIT
trap 'exit 0' INT TERM
echo "http://127.0.0.1:$port/BloodBank/RecordBleedingProcess.aspx"
wait
