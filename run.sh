#!/usr/bin/env bash
# Builds the site and serves it at http://127.0.0.1:8080/ (Mono's FastCGI server behind nginx) until
# stopped; "./run.sh test" runs the tests against it instead and exits with their status.
set -eu
cd "$(dirname "$0")"
type -P mcs fastcgi-mono-server4 nginx >/dev/null ||
  { apt-get update && apt-get install -y mono-devel mono-fastcgi-server4 nginx-light; }
dotnet build src
tmp=$(mktemp -d)
trap 'kill $(jobs -p) 2>/dev/null; rm -rf "$tmp"' EXIT
cat > "$tmp/nginx.conf" <<CONF
user root;
pid $tmp/nginx.pid;
error_log $tmp/error.log;
events {}
http {
  client_body_temp_path $tmp/body;
  server {
    listen 127.0.0.1:8080;
    root $PWD/src;
    location / {
      index Default.aspx;
      include /etc/nginx/fastcgi_params;
      fastcgi_param SCRIPT_FILENAME \$document_root\$fastcgi_script_name;
      fastcgi_param PATH_INFO "";
      fastcgi_pass 127.0.0.1:9000;
    }
  }
}
CONF
PATH=$PWD/stubs:$PATH fastcgi-mono-server4 /applications=/:"$PWD/src" /socket=tcp:127.0.0.1:9000 &
nginx -c "$tmp/nginx.conf" -g 'daemon off;' &
if [ "${1:-}" != test ]; then wait; exit; fi
for i in $(seq 60); do curl -sf -o /dev/null http://127.0.0.1:8080/ && break; sleep 2; done
dotnet test tests
