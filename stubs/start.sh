#!/usr/bin/env bash
# Starts NordaRia with its stand-ins: the servers (servers.sh, folders under run/ or $NORDARIA_RUN),
# the Explorer stand-in (stubs/explorer) on PATH, MONO_IOMAP=all, and xvfb-run -a where there is no
# display. Builds first when the program is missing; stops the servers when the program has ended,
# its own restarts (Application.Restart after an update) included.
set -eu
# Without a display the whole start runs again under xvfb-run, so that the display too lasts until then.
[ -n "${DISPLAY:-}" ] || exec xvfb-run -a "$0" "$@"
ROOT="$(cd "$(dirname "$0")/.." && pwd)"
RUN="${NORDARIA_RUN:-$ROOT/run}"
EXE="$ROOT/002_NordaRia/src/bin/Debug/net48/NordaRia.exe"
[ -f "$EXE" ] && [ -f "$ROOT/stubs/BackupServer/bin/Debug/net48/BackupServer.exe" ] || dotnet build "$ROOT/NordaRia.slnx"
"$ROOT/stubs/servers.sh" start "$RUN"
trap '"$ROOT/stubs/servers.sh" stop' EXIT
trap 'exit 130' INT TERM
export LANG="${LANG:-C.UTF-8}" PATH="$ROOT/stubs/explorer:$PATH" MONO_IOMAP=all EXPLORER_LOG="$RUN/explorer.log"
mono "$EXE" "$@" || rc=$?
# A restart is a new process of this session (Mono keeps it): wait until none is left.
while pgrep -s 0 -f "mono $EXE" >/dev/null; do sleep 1; done
exit "${rc:-0}"
