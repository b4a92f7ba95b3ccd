#!/usr/bin/env bash
# Starts or stops the stand-in servers for the hosts NordaRia names (README "Stand-ins"):
#   servers.sh start RUNDIR    servers.sh stop
# start points backup-server.example, updates.example and adserver.example at 127.0.0.1 (one
# /etc/hosts line, added once), stops the servers a previous start left running, then starts:
# the backup service (port 20002, state in RUNDIR/backup), FTP (port $FTP_PORT, RUNDIR/ftp), the
# update server (port 80, RUNDIR/updates) and the ad server (port 81, RUNDIR/ads).
set -eu
ROOT="$(cd "$(dirname "$0")/.." && pwd)"
PIDS="${TMPDIR:-/tmp}/nordaria-servers.pids"
FTP_PORT="${FTP_PORT:-2121}" FTP_USER="${FTP_USER:-backup}" FTP_PWD="${FTP_PWD:-backup}"
PY=/usr/bin/python3
HOSTS="127.0.0.1 backup-server.example updates.example adserver.example"

stop() {
  [ -f "$PIDS" ] || return 0
  # Only processes whose command line still names their run folder: a pid may have been reused.
  while read -r pid dir; do
    grep -qaF "$dir" "/proc/$pid/cmdline" 2>/dev/null && kill "$pid" 2>/dev/null || true
  done < "$PIDS"
  while read -r pid dir; do
    for _ in $(seq 50); do grep -qaF "$dir" "/proc/$pid/cmdline" 2>/dev/null || break; sleep 0.1; done
  done < "$PIDS"
  rm -f "$PIDS"
}

launch() {
  local name=$1; shift
  "$@" > "$RUN/logs/$name.log" 2>&1 &
  echo "$! $RUN" >> "$PIDS"
}

wait_port() {
  for _ in $(seq 150); do
    (exec 3<>"/dev/tcp/127.0.0.1/$1") 2>/dev/null && return 0
    sleep 0.1
  done
  echo "servers.sh: nothing listens on port $1 (see $RUN/logs)" >&2
  return 1
}

case "${1:-}" in
  start)
    RUN="$(mkdir -p "$2" && cd "$2" && pwd)"
    stop
    for port in 20002 "$FTP_PORT" 80 81; do
      if (exec 3<>"/dev/tcp/127.0.0.1/$port") 2>/dev/null; then
        echo "servers.sh: port $port is taken by a program this script did not start" >&2; exit 1
      fi
    done
    grep -qxF "$HOSTS" /etc/hosts || echo "$HOSTS" >> /etc/hosts
    mkdir -p "$RUN"/{logs,backup,ftp,updates/update/NorlerelPatrol_M2_1_0,ads/AD/NorlerelPatrol}
    EXE="$ROOT/stubs/BackupServer/bin/Debug/net48/BackupServer.exe"
    [ -f "$EXE" ] || dotnet build "$ROOT/stubs/BackupServer/BackupServer.vbproj" >&2
    launch backup mono "$EXE" "$RUN/backup" backup-server.example "$FTP_PORT" "$FTP_USER" "$FTP_PWD"
    launch ftp $PY -m pyftpdlib -i 127.0.0.1 -p "$FTP_PORT" -w -d "$RUN/ftp" -u "$FTP_USER" -P "$FTP_PWD"
    launch updates $PY -m http.server 80 --bind 127.0.0.1 --directory "$RUN/updates"
    launch ads $PY -m http.server 81 --bind 127.0.0.1 --directory "$RUN/ads"
    for port in 20002 "$FTP_PORT" 80 81; do wait_port "$port"; done
    ;;
  stop) stop ;;
  *) echo "usage: $0 start RUNDIR | stop" >&2; exit 2 ;;
esac
