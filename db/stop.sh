#!/usr/bin/env bash
# Stops the SQL Server stand-in and MariaDB that db/start.sh started (by their pid files).
RUN="$(cd "$(dirname "$0")/.." && pwd)/.run"
for f in "$RUN/standin.pid" "$RUN/mariadb/mariadbd.pid"; do
  if [ -f "$f" ]; then
    pid="$(cat "$f")"
    kill "$pid" 2>/dev/null && while kill -0 "$pid" 2>/dev/null; do sleep 0.2; done
    rm -f "$f"
  fi
done
