#!/bin/sh
# Stops the local stand-in of DreamNote's web service started by setup.sh (by its pid file).
STUB_STATE=${STUB_STATE:-/tmp/dreamnote-stub}
PIDFILE="$STUB_STATE/server.pid"
[ -f "$PIDFILE" ] || exit 0
PID=$(cat "$PIDFILE")
if grep -q server.py "/proc/$PID/cmdline" 2>/dev/null; then
    kill "$PID"
fi
rm -f "$PIDFILE"
