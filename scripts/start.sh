#!/usr/bin/env bash
# Builds the site, then starts its PostgreSQL cluster (in .run/, schema loaded on first start),
# fastcgi-mono-server4 and nginx, all on 127.0.0.1, and prints the page's address.
set -euo pipefail
cd "$(dirname "$0")/.."
ROOT=$PWD
RUN=$ROOT/.run
PORT=${PORT:-8080}
bash scripts/build.sh
bash scripts/stop.sh >/dev/null 2>&1 || true
mkdir -p "$RUN/nginx"

# PostgreSQL refuses to run as root: as root, the cluster belongs to the postgres user.
PGBIN=$(ls -d /usr/lib/postgresql/*/bin | sort -V | tail -n 1)
AS_PG=()
if [ "$(id -u)" = 0 ]; then
  AS_PG=(runuser -u postgres --)
  # Where the checkout's folders are closed to the postgres user, the cluster lives in /var/tmp, linked from .run.
  if [ ! -e "$RUN/pgdata" ] && ! runuser -u postgres -- test -x "$RUN"; then
    ln -s "$(mktemp -d /var/tmp/patientlist-pgdata.XXXXXX)" "$RUN/pgdata"
  fi
fi
mkdir -p "$RUN/pgdata"
PGDATA=$(readlink -f "$RUN/pgdata")
if [ ! -f "$PGDATA/PG_VERSION" ]; then
  [ "$(id -u)" = 0 ] && chown postgres: "$PGDATA"
  "${AS_PG[@]}" "$PGBIN/initdb" -D "$PGDATA" -U postgres --auth=trust >"$RUN/initdb.log"
  NEWDB=1
fi
"${AS_PG[@]}" "$PGBIN/pg_ctl" -D "$PGDATA" -l "$PGDATA/server.log" -w \
  -o "-h 127.0.0.1 -p 5544 -k /tmp" start >/dev/null
if [ "${NEWDB:-0}" = 1 ]; then
  psql -h 127.0.0.1 -p 5544 -U postgres -q -c "CREATE ROLE hospital LOGIN" -c "CREATE DATABASE hospital OWNER hospital"
  psql -h 127.0.0.1 -p 5544 -U hospital -d hospital -q -v ON_ERROR_STOP=1 -f src/App_Data/schema.sql
fi

nohup fastcgi-mono-server4 /applications=/:"$ROOT/src" /socket=tcp:127.0.0.1:9100 \
  >"$RUN/fastcgi.log" 2>&1 &
echo $! >"$RUN/fastcgi.pid"

cat >"$RUN/nginx/nginx.conf" <<CONF
$([ "$(id -u)" = 0 ] && echo "user root;")
pid $RUN/nginx/nginx.pid;
error_log $RUN/nginx/error.log;
events {}
http {
    access_log off;
    client_body_temp_path $RUN/nginx/body;
    fastcgi_temp_path $RUN/nginx/fastcgi;
    proxy_temp_path $RUN/nginx/proxy;
    uwsgi_temp_path $RUN/nginx/uwsgi;
    scgi_temp_path $RUN/nginx/scgi;
    server {
        listen 127.0.0.1:$PORT;
        root $ROOT/src;
        location / {
            include /etc/nginx/fastcgi_params;
            fastcgi_param PATH_INFO "";
            fastcgi_param SCRIPT_FILENAME \$document_root\$fastcgi_script_name;
            fastcgi_pass 127.0.0.1:9100;
        }
    }
}
CONF
nginx -c "$RUN/nginx/nginx.conf"

# The first request compiles nothing, but loads the runtime: wait until the page answers.
for _ in $(seq 1 60); do
  curl -sf -o /dev/null "http://127.0.0.1:$PORT/Login.aspx" && break
  sleep 1
done
echo "http://127.0.0.1:$PORT/PAssessment/PatientList.aspx"
