#!/bin/bash
# Starts the DaltaNo site (/) and the TelsaLin service (/TelsaLin): fastcgi-mono-server4 behind nginx on
# 127.0.0.1:${DALTANO_PORT:-8080}, over the database $DALTANO_DATA/DaltaNo.db (made from database/DaltaNo.sql
# when missing).
#   bash start.sh                 start and stay in the foreground until Ctrl-C (then stop both)
#   bash start.sh --background    start and return once the site answers
#   bash start.sh --stop          stop what a start with the same DALTANO_DATA left running
set -e
REPO="$(cd "$(dirname "$0")" && pwd)"
export DALTANO_DATA="${DALTANO_DATA:-$REPO/data}"
PORT="${DALTANO_PORT:-8080}"
RUN="$DALTANO_DATA/run"
SITE="$REPO/001_DaltaNo/src"

parar() {
  for f in "$RUN/nginx.pid" "$RUN/fastcgi.pid"; do
    [ -f "$f" ] && kill "$(cat "$f")" 2>/dev/null || true
    rm -f "$f"
  done
  rm -f "$RUN/fastcgi.sock"
}

if [ "$1" = "--stop" ]; then parar; exit 0; fi

# Build the site and the service when the site's assembly is missing or older than a source file.
if [ ! -f "$SITE/bin/DaltaNo.dll" ] || [ -n "$(find "$REPO"/00[12456]_* "$REPO/stubs" \( -name bin -o -name obj \) -prune \
     -o -type f \( -name '*.vb' -o -name '*.vbproj' -o -name '*.csdl' -o -name '*.ssdl' -o -name '*.msl' \) \
     -newer "$SITE/bin/DaltaNo.dll" -print -quit)" ]; then
  (cd "$REPO" && flock /tmp/daltano-build.lock sh -c 'for p in 001_DaltaNo/src/DaltaNo.vbproj 005_TelsaLin/src/TelsaLin.vbproj; do
     dotnet build "$p" -nologo -v q -clp:ErrorsOnly || exit 1; done')
fi

mkdir -p "$RUN/tmp" /var/lib/daltano/mail /var/lib/daltano/archivos
if [ ! -f "$DALTANO_DATA/DaltaNo.db" ]; then
  rm -f "$DALTANO_DATA/DaltaNo.db.new"
  sqlite3 "$DALTANO_DATA/DaltaNo.db.new" < "$REPO/database/DaltaNo.sql"
  mv "$DALTANO_DATA/DaltaNo.db.new" "$DALTANO_DATA/DaltaNo.db"
fi
parar

# Mono compiles the pages under TMPDIR: one folder per data folder keeps two instances apart.
MONO_IOMAP=all TMPDIR="$RUN/tmp" setsid fastcgi-mono-server4 \
  --applications="/:$SITE,/TelsaLin:$REPO/005_TelsaLin/src" --socket="unix:$RUN/fastcgi.sock" \
  </dev/null >"$RUN/fastcgi.log" 2>&1 &
echo $! >"$RUN/fastcgi.pid"
# nginx's workers connect to the FastCGI socket: open it to them once it exists.
for i in $(seq 1 60); do [ -S "$RUN/fastcgi.sock" ] && break; sleep 0.5; done
chmod a+rw "$RUN/fastcgi.sock" 2>/dev/null || true

cat >"$RUN/nginx.conf" <<EOF
worker_processes 1;
pid $RUN/nginx.pid;
events { worker_connections 256; }
http {
  include /etc/nginx/mime.types;
  access_log off;
  client_max_body_size 50m;
  client_body_temp_path $RUN/tmp/nginx-body;
  fastcgi_temp_path $RUN/tmp/nginx-fastcgi;
  proxy_temp_path $RUN/tmp/nginx-proxy;
  uwsgi_temp_path $RUN/tmp/nginx-uwsgi;
  scgi_temp_path $RUN/tmp/nginx-scgi;
  server {
    listen 127.0.0.1:$PORT;
    root $SITE;
    location /Archivos/ { alias /var/lib/daltano/archivos/; }
    location / {
      include /etc/nginx/fastcgi_params;
      fastcgi_param PATH_INFO "";
      fastcgi_param SCRIPT_FILENAME \$document_root\$fastcgi_script_name;
      fastcgi_read_timeout 300s;
      fastcgi_pass unix:$RUN/fastcgi.sock;
    }
  }
}
EOF
nginx -c "$RUN/nginx.conf" -e "$RUN/nginx-error.log" -p "$RUN" || { parar; exit 1; }

# The first request compiles the login page: wait for it.
for i in $(seq 1 180); do
  if curl -sf -o /dev/null "http://127.0.0.1:$PORT/Login.aspx"; then break; fi
  if [ "$i" = 180 ]; then echo "The site did not answer: see $RUN/fastcgi.log" >&2; parar; exit 1; fi
  sleep 1
done
echo "DaltaNo: http://127.0.0.1:$PORT/  (user admin, password Admin.2026)"

if [ "$1" != "--background" ]; then
  trap 'parar; exit 0' INT TERM
  echo "Ctrl-C stops it."
  while kill -0 "$(cat "$RUN/fastcgi.pid")" 2>/dev/null; do sleep 1; done
  parar
fi
