#!/usr/bin/env bash
# Stops the stand-ins that start.sh started (by the process ids it kept in stubs/run/).
cd "$(dirname "$0")/run" 2>/dev/null || exit 0
for name in panel socat ftp; do
  [ -f "$name.pid" ] || continue
  pid=$(cat "$name.pid")
  if kill "$pid" 2>/dev/null; then
    for _ in $(seq 50); do kill -0 "$pid" 2>/dev/null || break; sleep 0.1; done
    echo "stopped $name (pid $pid)"
  fi
  rm -f "$name.pid"
done
