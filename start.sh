#!/bin/bash
# SELNETIX start (Debian 12, as root).
#   ./start.sh        build src/, start PostgreSQL (create the database, load db/schema.sql while it
#                     has no tables), start nginx -> fastcgi-mono-server4 and print the start URL
#   ./start.sh db     PostgreSQL only (start, create + load as above)
#   ./start.sh stop   stop nginx and fastcgi-mono-server4 (PostgreSQL keeps running)
set -e
ROOT=$(cd "$(dirname "$0")" && pwd)
DATA=/tmp/selnetix                     # runtime folders (Web.config appSettings)
RUN=${RUN:-$DATA}                      # logs, pids, nginx files of this host
PORT=${PORT:-8080}                     # nginx on 127.0.0.1:$PORT
FCGI=127.0.0.1:$((PORT + 1000))         # fastcgi-mono-server4
DB=selnetix                            # database, role and password (as in odbc.ini)

db() {
  pg_lsclusters -h | grep -q '^15 *main ' || pg_createcluster 15 main
  pg_lsclusters -h | grep -q '^15 *main .*online' || pg_ctlcluster 15 main start
  local psql="runuser -u postgres -- psql -qAt -v ON_ERROR_STOP=1"
  [ -n "$($psql -c "select 1 from pg_roles where rolname='$DB'")" ] ||
    $psql -c "create role $DB login password '$DB'"
  [ -n "$($psql -c "select 1 from pg_database where datname='$DB'")" ] ||
    $psql -c "create database $DB owner $DB encoding 'UTF8' template template0"
  local q="psql -qAt -v ON_ERROR_STOP=1 -h 127.0.0.1 -U $DB -d $DB"
  export PGPASSWORD=$DB
  if [ -f "$ROOT/db/schema.sql" ] && [ "$($q -c "select count(*) from pg_tables where schemaname='public'")" = 0 ]; then
    echo "loading db/schema.sql"
    $q -1 -f "$ROOT/db/schema.sql" >/dev/null
  fi
}

stop() {                               # only the processes this script started (pid files)
  for f in $RUN/nginx.pid $RUN/fastcgi.pid; do
    [ -f $f ] || continue
    p=$(cat $f); rm -f $f
    grep -qa "$RUN" /proc/$p/cmdline 2>/dev/null || continue
    kill $p; while kill -0 $p 2>/dev/null; do sleep 0.2; done
  done
}

host() {
  stop
  mkdir -p $DATA/work $DATA/up $DATA/comp $DATA/pdf $DATA/log $RUN/log $RUN/nginx
  cat > $RUN/nginx.conf <<EOF
user root;
daemon on;
pid $RUN/nginx.pid;
error_log $RUN/log/nginx-error.log;
events {}
http {
  include /etc/nginx/mime.types;
  access_log $RUN/log/nginx-access.log;
  client_body_temp_path $RUN/nginx/body;
  fastcgi_temp_path $RUN/nginx/fastcgi;
  proxy_temp_path $RUN/nginx/proxy;
  uwsgi_temp_path $RUN/nginx/uwsgi;
  scgi_temp_path $RUN/nginx/scgi;
  client_max_body_size 200m;
  fastcgi_read_timeout 3600;
  server {
    listen 127.0.0.1:$PORT;
    location = / { return 302 /KLKYO/KLMENU.aspx; }
    location /pdf/ { alias $DATA/pdf/; }
    location / {
      include /etc/nginx/fastcgi_params;
      fastcgi_param PATH_INFO "";
      fastcgi_param SCRIPT_FILENAME \$document_root\$fastcgi_script_name;
      fastcgi_pass $FCGI;
    }
  }
}
EOF
  # C.UTF-8: UTF-8 for the FastCGI parameters (Japanese page names); culture ja-JP comes from
  # Web.config and Global.asax
  export PATH="$ROOT/stubs/bin:$PATH" MONO_IOMAP=all ODBCINI="$ROOT/odbc.ini" LANG=C.UTF-8 LC_ALL=C.UTF-8
  nohup fastcgi-mono-server4 \
    "/applications=/:$ROOT/src/,/KLKYO/:$ROOT/stubs/KLKYO/,/VELDANIA/:$ROOT/stubs/VELDANIA/" \
    /socket=tcp:$FCGI /logfile=$RUN/log/fastcgi.log /loglevels=Standard \
    > $RUN/log/fastcgi.out 2>&1 &
  echo $! > $RUN/fastcgi.pid
  nginx -c $RUN/nginx.conf -p $RUN/nginx -e $RUN/log/nginx-error.log
}

case "$1" in
  db) db ;;
  stop) stop ;;
  *)
    dotnet build "$ROOT/src/SELNETIX.vbproj" -nologo -v q
    db
    host
    for i in $(seq 60); do
      curl -sf -o /dev/null "http://127.0.0.1:$PORT/KLKYO/login.aspx" && break; sleep 1
    done
    echo "SELNETIX: http://127.0.0.1:$PORT/KLKYO/KLMENU.aspx   (logs: $RUN/log/)"
    ;;
esac
