#!/usr/bin/env bash
# Starts NordaRia with its stand-ins: the servers (servers.sh, folders under run/ or $NORDARIA_RUN),
# the Explorer stand-in (stubs/explorer) on PATH, MONO_IOMAP=all, and xvfb-run -a where there is no
# display. Builds first when the program is missing; stops the servers when the program exits.
set -eu
ROOT="$(cd "$(dirname "$0")/.." && pwd)"
RUN="${NORDARIA_RUN:-$ROOT/run}"
EXE="$ROOT/002_NordaRia/src/bin/Debug/net48/NordaRia.exe"
[ -f "$EXE" ] && [ -f "$ROOT/stubs/BackupServer/bin/Debug/net48/BackupServer.exe" ] || dotnet build "$ROOT/NordaRia.slnx"
"$ROOT/stubs/servers.sh" start "$RUN"
trap '"$ROOT/stubs/servers.sh" stop' EXIT
trap 'exit 130' INT TERM
export LANG="${LANG:-C.UTF-8}" PATH="$ROOT/stubs/explorer:$PATH" MONO_IOMAP=all EXPLORER_LOG="$RUN/explorer.log"
if [ -n "${DISPLAY:-}" ]; then mono "$EXE" "$@"; else xvfb-run -a mono "$EXE" "$@"; fi
