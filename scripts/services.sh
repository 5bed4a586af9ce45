#!/usr/bin/env bash
# Starts or stops the services the programs use, all on this machine (see README):
#   the FaxWS stand-in       http://localhost:8090/FaxWS.asmx   (stubs/FaxWS)
#   005 notifications        http://localhost:8091/             (005_notifications/src)
# both under fastcgi-mono-server4 behind nginx, and the SQL Server stand-in on localhost,1433
# (stubs/SqlServer) with its database run/fax.db, made from 003's FaxSubmissions.sql when missing.
# Their files go to run/.
# Usage: scripts/services.sh start|stop   (build first: dotnet build Fax.sln)
set -e
top=$(cd "$(dirname "$0")/.." && pwd)
run=$top/run

stop() {
  for f in "$run"/*.pid; do
    [ -f "$f" ] || continue
    pid=$(cat "$f")
    kill "$pid" 2>/dev/null || true
    for _ in $(seq 50); do kill -0 "$pid" 2>/dev/null || break; sleep 0.2; done
    rm -f "$f"
  done
}

wait_for() {
  for _ in $(seq 1 60); do
    curl -sf -o /dev/null "$1" && return 0
    sleep 1
  done
  echo "no answer from $1" >&2
  return 1
}

fastcgi() {  # name port app-folder
  (cd "$run" || exit 1; MONO_IOMAP=all nohup fastcgi-mono-server4 /applications=/:"$3"/ /socket=tcp:127.0.0.1:"$2" \
    > "$run/$1.log" 2>&1 & echo $! > "$run/$1.pid")
}

start() {
  stop
  mkdir -p "$run/nginx-tmp" "$run/notifications"
  sed -e "s|@RUN@|$run|g" -e "s|@TOP@|$top|g" "$top/scripts/nginx.conf" > "$run/nginx.conf"
  [ -f "$run/fax.db" ] || sqlite3 "$run/fax.db" < "$top/003_FaxSubmissionService/src/FaxSubmissions.sql"
  (cd "$run" || exit 1; nohup dotnet "$top/stubs/SqlServer/bin/Debug/net10.0/SqlServerStub.dll" fax.db 1433 \
    > "$run/sqlserver.log" 2>&1 & echo $! > "$run/sqlserver.pid")
  fastcgi faxws 9001 "$top/stubs/FaxWS"
  fastcgi notifications 9002 "$top/005_notifications/src"
  nginx -c "$run/nginx.conf"
  wait_for "http://localhost:8090/FaxWS.asmx?wsdl"
  wait_for "http://localhost:8091/WebService.asmx?wsdl"
  echo "services started"
}

case "$1" in
  start) start ;;
  stop) stop; echo "services stopped" ;;
  *) echo "usage: $0 start|stop" >&2; exit 2 ;;
esac
