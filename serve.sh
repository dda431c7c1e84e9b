#!/usr/bin/env bash
# Builds a sample site and serves it on 127.0.0.1:PORT until stopped: Mono's FastCGI server runs the
# site, nginx takes HTTP and hands it on. stubs/ is on the server's PATH for its vbnc.
# Usage: ./serve.sh SITE_FOLDER PORT
set -eu
root=$(cd "$(dirname "$0")" && pwd)
site=$(cd "$1" && pwd)/
port=$2
dotnet build "$site" -nologo -v quiet
tmp=$(mktemp -d)
cat > "$tmp/nginx.conf" <<CONF
daemon off;
user $(id -un);
pid $tmp/nginx.pid;
error_log $tmp/error.log;
events {}
http {
  access_log off;
  client_body_temp_path $tmp;
  fastcgi_temp_path $tmp;
  server {
    listen 127.0.0.1:$port;
    root $site;
    location / {
      index Default.aspx;
      fastcgi_pass unix:$tmp/fastcgi.socket;
      include /etc/nginx/fastcgi_params;
      fastcgi_param PATH_INFO "";
      fastcgi_param SCRIPT_FILENAME \$document_root\$fastcgi_script_name;
    }
  }
}
CONF
PATH="$root/stubs:$PATH" fastcgi-mono-server4 /applications=/:"$site" /socket=unix:"$tmp/fastcgi.socket" &
fastcgi=$!
nginx -c "$tmp/nginx.conf" &
web=$!
trap 'kill $fastcgi $web 2>/dev/null; wait; rm -rf "$tmp"' EXIT
trap 'exit 143' INT TERM
echo "Serving $site on http://127.0.0.1:$port/"
wait -n
