#!/usr/bin/env bash
# Serves the two example apps, /vb and /cs, with fastcgi-mono-server4 behind nginx on
# 127.0.0.1:$PORT (default 8080). Stays in the foreground; stopping it stops both servers.
set -eu
root=$(cd "$(dirname "$0")" && pwd)
port=${PORT:-8080}
fastcgi_port=${FASTCGI_PORT:-$((port + 1))}
run=$(mktemp -d)
cat > "$run/nginx.conf" <<CONF
daemon off;
pid $run/nginx.pid;
error_log $run/error.log;
events {}
http {
	access_log off;
	server {
		listen 127.0.0.1:$port;
		location / {
			include /etc/nginx/fastcgi_params;
			fastcgi_param PATH_INFO "";
			fastcgi_param SCRIPT_FILENAME \$document_root\$fastcgi_script_name;
			fastcgi_pass 127.0.0.1:$fastcgi_port;
		}
	}
}
CONF
fastcgi-mono-server4 /applications=/vb:$root/001_TelerikTabStripExamplesVB/src,/cs:$root/003_TelerikTabStripExamplesCS/src /socket=tcp:127.0.0.1:$fastcgi_port &
mono_pid=$!
nginx -e "$run/error.log" -c "$run/nginx.conf" &
nginx_pid=$!
trap 'kill $mono_pid $nginx_pid 2>/dev/null; wait; rm -rf "$run"' EXIT
trap 'exit 0' INT TERM
wait -n
