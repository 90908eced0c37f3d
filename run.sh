#!/usr/bin/env bash
# bash run.sh start: serves src/ at http://127.0.0.1:8080/ until stopped (Ctrl+C).
# bash run.sh test:  builds src/, starts the same site and runs all the tests against it.
set -euo pipefail
cd "$(dirname "$0")"
root=$PWD
run=/tmp/pharmacy-site
mkdir -p "$run"

as_postgres() { (cd / && runuser -u postgres -- psql -qtAc "$1"); }

database() {
  service postgresql start >/dev/null
  until pg_isready -q -h 127.0.0.1; do sleep 1; done
  as_postgres "SELECT 1 FROM pg_roles WHERE rolname = 'pharmacy'" | grep -q 1 ||
    as_postgres "CREATE ROLE pharmacy LOGIN PASSWORD 'pharmacy'"
  as_postgres "SELECT 1 FROM pg_database WHERE datname = 'pharmacy'" | grep -q 1 ||
    as_postgres "CREATE DATABASE pharmacy OWNER pharmacy"
  PGPASSWORD=pharmacy PGOPTIONS=--client-min-messages=warning psql -q -v ON_ERROR_STOP=1 -h 127.0.0.1 -U pharmacy -d pharmacy -f src/App_Data/schema.sql
}

serve() {
  dotnet build src/App.vbproj -nologo -v q
  cat > "$run/nginx.conf" <<EOF
daemon off;
pid $run/nginx.pid;
error_log $run/nginx.log;
events {}
http {
  access_log off;
  server {
    listen 127.0.0.1:8080;
    root $root/src;
    location / {
      include /etc/nginx/fastcgi_params;
      fastcgi_param SCRIPT_FILENAME \$document_root\$fastcgi_script_name;
      fastcgi_param PATH_INFO "";
      fastcgi_pass 127.0.0.1:9000;
    }
  }
}
EOF
  trap 'kill $(jobs -p) 2>/dev/null || true' EXIT
  fastcgi-mono-server4 --applications=/:"$root/src" --socket=tcp:127.0.0.1:9000 >"$run/mono.log" 2>&1 &
  nginx -p "$run" -c "$run/nginx.conf" &
  until curl -sf -o /dev/null http://127.0.0.1:8080/Login.aspx; do sleep 1; done
}

case "${1:-}" in
  start) database; serve; echo "Serving http://127.0.0.1:8080/Login.aspx"; wait ;;
  test) database; serve; dotnet test tests/Tests.vbproj -nologo ;;
  *) echo "usage: bash run.sh start|test" >&2; exit 2 ;;
esac
