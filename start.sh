#!/usr/bin/env bash
# Starts the Indent Wise Search site in the foreground: PostgreSQL (role, database and schema made
# where missing), fastcgi-mono-server4 on src/, and nginx on 127.0.0.1:PORT (8080 unless given).
# Build first (README). Ctrl-C stops it all.
set -euo pipefail
port=${1:-8080}
site=$(cd "$(dirname "$0")/src" && pwd)

read -r pgversion pgcluster _ < <(pg_lsclusters -h | head -1)
pg_ctlcluster "$pgversion" "$pgcluster" start 2>/dev/null || true # already running
psql_super() { (cd / && runuser -u postgres -- psql -v ON_ERROR_STOP=1 -qAt "$@"); }
if [ -z "$(psql_super -c "SELECT 1 FROM pg_roles WHERE rolname = 'pharmacystore'")" ]; then
  psql_super -c "CREATE ROLE pharmacystore LOGIN PASSWORD 'pharmacystore'"
fi
if [ -z "$(psql_super -c "SELECT 1 FROM pg_database WHERE datname = 'pharmacystore'")" ]; then
  psql_super -c "CREATE DATABASE pharmacystore OWNER pharmacystore"
fi
{ echo "SET ROLE pharmacystore;"; cat "$site/App_Data/IndentSearch.sql"; } | psql_super -d pharmacystore

fastcgi=127.0.0.1:$((port + 1000))
conf=$(mktemp -d)
cat > "$conf/nginx.conf" <<CONF
daemon off;
pid $conf/nginx.pid;
error_log $conf/error.log;
events {}
http {
  access_log off;
  server {
    listen 127.0.0.1:$port;
    root $site;
    location / {
      fastcgi_pass $fastcgi;
      include /etc/nginx/fastcgi_params;
      fastcgi_param PATH_INFO "";
      fastcgi_param SCRIPT_FILENAME \$document_root\$fastcgi_script_name;
    }
  }
}
CONF
fastcgi-mono-server4 --applications=/:"$site" --socket=tcp:$fastcgi &
trap 'kill $! 2>/dev/null; rm -rf "$conf"' EXIT
echo "Indent Wise Search: http://127.0.0.1:$port/PharmacyStore/IndentSearch.aspx"
nginx -c "$conf/nginx.conf"
