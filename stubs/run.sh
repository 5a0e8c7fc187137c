#!/bin/bash
# Stand-in launcher: starts what a run of the program or of the tests needs on this machine
# (a display, the service stand-in, the adapter stand-in), runs the command it is given, then
# stops what it started. Usage: bash stubs/run.sh COMMAND [ARGS...]
set -u
ROOT="$(cd "$(dirname "$0")/.." && pwd)"
STUBS="$ROOT/stubs"
STATE="${ZENROVEX_STUB_STATE:-$ROOT/.stubstate}"
mkdir -p "$STATE"
# One run at a time on this machine: the stand-ins listen on fixed ports.
exec 9>/tmp/zenrovex-stubs.lock
flock 9
# Each stand-in runs in a process group of its own (set -m), stopped whole: a restart loop can
# start no new process between the stop of its child and its own.
set -m
PIDS=()
stop_all() { for p in "${PIDS[@]}"; do kill -- "-$p" 2>/dev/null; done; wait 2>/dev/null; }
trap stop_all EXIT

export MONO_IOMAP=all
if [ -z "${DISPLAY:-}" ]; then
  Xvfb :99 -screen 0 1920x1200x24 >/dev/null 2>&1 &
  PIDS+=($!)
  export DISPLAY=:99
  sleep 1
fi

# Service stand-in: built when needed, started with a fresh copy of its data unless
# ZENROVEX_KEEP_DATA=1 keeps what earlier runs wrote (registrations, tickets, passwords).
SERVICE_EXE="$STUBS/service/bin/servizio.exe"
if [ ! -f "$SERVICE_EXE" ] || [ -n "$(find "$STUBS/service" -maxdepth 1 -newer "$SERVICE_EXE" \( -name '*.vb' -o -name '*.vbproj' \))" ]; then
  dotnet build "$STUBS/service/service.vbproj" -o "$STUBS/service/bin" -nologo -v q >/dev/null || { echo "service stand-in build failed"; exit 1; }
fi
[ "${ZENROVEX_KEEP_DATA:-0}" = 1 ] || rm -f "$STATE/dati.xml"
rm -f "$STATE/servizio.log" "$STATE/servizio.pid"
export ZENROVEX_STUB_STATE="$STATE"
if [ "${ZENROVEX_NO_SERVICE:-0}" != 1 ]; then
  # Started again whenever it stops, so a test can take the service away for a moment
  # (it writes its process id to $STATE/servizio.pid).
  ( while true; do mono "$SERVICE_EXE" "$STUBS/service" "$STATE" "$ROOT/src/App.config" >>"$STATE/servizio.log" 2>&1; sleep 0.5; done ) &
  PIDS+=($!)
  for i in $(seq 1 60); do [ -s "$STATE/servizio.pid" ] && grep -q "servizio pronto" "$STATE/servizio.log" 2>/dev/null && break; sleep 0.5; done
fi

# Adapter stand-in (stubs/adapter, see README.md): a socat pty pair whose program end is
# linked at a serial-port name Mono lists (/dev/ttyUSB7, or the next free ttyUSB number), the
# other end running adattatore.exe. ZENROVEX_NO_ADAPTER=1 leaves it out. ptyfix.so lets Mono's
# SerialPort open the pty; it is preloaded only for the command below.
ADAPTER_EXE="$STUBS/adapter/bin/adattatore.exe"
if [ ! -f "$ADAPTER_EXE" ] || [ -n "$(find "$STUBS/adapter" -maxdepth 1 -newer "$ADAPTER_EXE" \( -name '*.vb' -o -name '*.vbproj' \))" ]; then
  dotnet build "$STUBS/adapter/adapter.vbproj" -o "$STUBS/adapter/bin" -nologo -v q >/dev/null || { echo "adapter stand-in build failed"; exit 1; }
fi
if [ ! -f "$STATE/ptyfix.so" ] || [ "$STUBS/adapter/ptyfix.c" -nt "$STATE/ptyfix.so" ]; then
  gcc -shared -fPIC -o "$STATE/ptyfix.so" "$STUBS/adapter/ptyfix.c" -ldl || { echo "ptyfix build failed"; exit 1; }
fi
if [ "${ZENROVEX_NO_ADAPTER:-0}" != 1 ]; then
  n=7
  while [ -e "/dev/ttyUSB$n" ]; do n=$((n+1)); done
  rm -f "/dev/ttyUSB$n"   # a dangling link left by a run that was killed
  export ZENROVEX_ADAPTER_PORT="/dev/ttyUSB$n"
  rm -f "$STATE/adapter.log"
  [ "${ZENROVEX_KEEP_DATA:-0}" = 1 ] || rm -f "$STATE/adapter-serial.txt"
  socat pty,raw,echo=0,link="$ZENROVEX_ADAPTER_PORT" \
    EXEC:"mono $ADAPTER_EXE $STATE $STUBS/adapter/risposte.txt" 2>>"$STATE/adapter.err" &
  PIDS+=($!)
  for i in $(seq 1 20); do [ -e "$ZENROVEX_ADAPTER_PORT" ] && break; sleep 0.2; done
fi
# Browser-engine stand-in (stubs/browser, see README.md): with MONO_BROWSER_ENGINE=webkit Mono's
# WebBrowser loads the assembly mono-webkit (found on MONO_PATH); each page goes to
# $STATE/browser-N-NAME.html.
BROWSER_DLL="$STUBS/browser/bin/mono-webkit.dll"
if [ ! -f "$BROWSER_DLL" ] || [ -n "$(find "$STUBS/browser" -maxdepth 1 -newer "$BROWSER_DLL" \( -name '*.vb' -o -name '*.vbproj' \))" ]; then
  dotnet build "$STUBS/browser/browser.vbproj" -o "$STUBS/browser/bin" -nologo -v q >/dev/null || { echo "browser stand-in build failed"; exit 1; }
fi
rm -f "$STATE"/browser-*.html
export MONO_BROWSER_ENGINE=webkit
export MONO_PATH="$STUBS/browser/bin${MONO_PATH:+:$MONO_PATH}"
# The machine's own serial ports (the VM console) stay silent, and Mono's ReadExisting then blocks
# for ever: ptyfix.so makes them busy, so the program's port search skips them.
export ZENROVEX_HIDE_PORTS="${ZENROVEX_HIDE_PORTS-$(ls /dev/ttyS* 2>/dev/null | tr '\n' ':')}"
export LD_PRELOAD="$STATE/ptyfix.so${LD_PRELOAD:+:$LD_PRELOAD}"
export PATH="$STUBS/bin:$PATH"   # stand-in browser opener (stubs/bin/xdg-open)

"$@" 9>&-   # the command and what it leaves running do not hold the lock
