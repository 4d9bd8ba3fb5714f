#!/usr/bin/env bash
# Starts the campus web app: MariaDB with the schema and the SQL Server stand-in (db.sh), an Xvfb
# display for the server-side MsgBox dialogs, the FastCGI Mono host serving 001_QuateRa/src and
# nginx on 127.0.0.1. Whatever already runs is left running. Prints the URL and the seeded login.
set -eu
cd "$(dirname "$0")/.."
ROOT=$PWD
VAR=$ROOT/var
WEB_PORT=${QUATERA_WEB_PORT:-8080}
FCGI_PORT=${QUATERA_FCGI_PORT:-9000}
export DISPLAY=${QUATERA_DISPLAY:-:99}
# Files of this instance (a second one can run on other ports and another display).
RUN=$VAR/web-$WEB_PORT
mkdir -p "$RUN/tmp"

listening() { (exec 3<>/dev/tcp/127.0.0.1/"$1") 2>/dev/null; }
wait_port() { for _ in $(seq 1 120); do listening "$1" && return 0; sleep 0.5; done; echo "port $1 did not open" >&2; exit 1; }

bash scripts/db.sh
dotnet build 001_QuateRa/src/App.vbproj -nologo -v q >/dev/null

if ! xdotool getdisplaygeometry >/dev/null 2>&1; then
  Xvfb "$DISPLAY" -screen 0 1024x768x24 >"$RUN/xvfb.log" 2>&1 &
  sleep 1
fi
if ! listening "$FCGI_PORT"; then
  TMPDIR=$RUN/tmp nohup fastcgi-mono-server4 /applications=/:"$ROOT/001_QuateRa/src/" \
    /socket=tcp:127.0.0.1:"$FCGI_PORT" >"$RUN/fastcgi.log" 2>&1 &
  wait_port "$FCGI_PORT"
fi
if ! listening "$WEB_PORT"; then
  sed -e "s#VAR#$RUN#g" -e "s#ROOT#$ROOT/001_QuateRa/src#g" -e "s#FCGI#$FCGI_PORT#g" -e "s#PORT#$WEB_PORT#g" \
    config/nginx.conf >"$RUN/nginx.conf"
  nginx -c "$RUN/nginx.conf"
  wait_port "$WEB_PORT"
fi
echo "QuateRa web app: http://127.0.0.1:$WEB_PORT/  (login admin / admin; MsgBox dialogs on DISPLAY=$DISPLAY)"
