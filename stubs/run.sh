#!/bin/bash
# Stand-in launcher: starts what a run of the program or of the tests needs on this machine
# (a display, the service stand-in, the adapter stand-in), runs the command it is given, then
# stops what it started. Usage: bash stubs/run.sh COMMAND [ARGS...]
set -u
ROOT="$(cd "$(dirname "$0")/.." && pwd)"
STUBS="$ROOT/stubs"
STATE="${ZENROVEX_STUB_STATE:-$ROOT/.stubstate}"
mkdir -p "$STATE"
PIDS=()
stop_all() { for p in "${PIDS[@]}"; do kill "$p" 2>/dev/null; done; wait 2>/dev/null; }
trap stop_all EXIT

export MONO_IOMAP=all
if [ -z "${DISPLAY:-}" ]; then
  Xvfb :99 -screen 0 1920x1200x24 >/dev/null 2>&1 &
  PIDS+=($!)
  export DISPLAY=:99
  sleep 1
fi

"$@"
