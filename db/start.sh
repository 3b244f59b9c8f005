#!/usr/bin/env bash
# Starts MariaDB (127.0.0.1:3391, data under .run/mariadb) and the SQL Server stand-in
# (stubs/sqlserver, 127.0.0.1:14330), then loads db/*.sql through the stand-in when the
# databases are missing. `start.sh --reset` drops and reloads the databases.
set -euo pipefail
ROOT="$(cd "$(dirname "$0")/.." && pwd)"
RUN="$ROOT/.run"
MDB="$RUN/mariadb"
STANDIN="$ROOT/stubs/sqlserver"
STANDIN_BIN="$STANDIN/bin/Release/net10.0/SqlServerStandIn.dll"
MDB_PORT=3391
STANDIN_PORT=14330
RESET=0
[ "${1:-}" = "--reset" ] && RESET=1
mkdir -p "$RUN"

answers() { (exec 3<>"/dev/tcp/127.0.0.1/$1") 2>/dev/null; }
wait_port() {
  for _ in $(seq 1 120); do answers "$1" && return 0; sleep 0.5; done
  echo "start.sh: nothing answers on port $1 ($2)" >&2; return 1
}
mdb() { mariadb --no-defaults -h 127.0.0.1 -P "$MDB_PORT" -u root --default-character-set=utf8mb4 -N -B "$@"; }

# MariaDB
if ! answers "$MDB_PORT"; then
  if [ ! -d "$MDB/data/mysql" ]; then
    mkdir -p "$MDB/data"
    mariadb-install-db --no-defaults --datadir="$MDB/data" --user=root \
      --auth-root-authentication-method=normal --skip-test-db >"$MDB/install.log" 2>&1 \
      || { cat "$MDB/install.log" >&2; exit 1; }
  fi
  nohup mariadbd --no-defaults --user=root --datadir="$MDB/data" --socket="$MDB/mysql.sock" \
    --port="$MDB_PORT" --bind-address=127.0.0.1 --pid-file="$MDB/mariadbd.pid" \
    --log-error="$MDB/error.log" --character-set-server=utf8mb4 \
    --collation-server=utf8mb4_uca1400_as_ci --sql-mode=MSSQL,NO_BACKSLASH_ESCAPES \
    --max-allowed-packet=256M --lower-case-table-names=0 >/dev/null 2>&1 &
  wait_port "$MDB_PORT" MariaDB
  for _ in $(seq 1 60); do mdb -e "SELECT 1" >/dev/null 2>&1 && break; sleep 0.5; done
  mdb -e "SELECT 1" >/dev/null
fi

# SQL Server stand-in
if [ ! -f "$STANDIN_BIN" ] || [ -n "$(find "$STANDIN" -maxdepth 1 \( -name '*.vb' -o -name '*.vbproj' \) -newer "$STANDIN_BIN")" ]; then
  dotnet build "$STANDIN/SqlServerStandIn.vbproj" -c Release -nologo -v q >"$RUN/standin-build.log" 2>&1 \
    || { cat "$RUN/standin-build.log" >&2; exit 1; }
fi
if ! answers "$STANDIN_PORT"; then
  nohup dotnet "$STANDIN_BIN" --port "$STANDIN_PORT" >"$RUN/standin.log" 2>&1 &
  echo $! >"$RUN/standin.pid"
  wait_port "$STANDIN_PORT" "SQL Server stand-in"
fi

# Schema and first-use data, through the stand-in's load mode
load() {  # catalog file
  [ -f "$2" ] || return 0
  echo "start.sh: loading $(basename "$2") into $1"
  dotnet "$STANDIN_BIN" --load "$1" "$2"
}
has_db() { [ -n "$(mdb -e "SHOW DATABASES LIKE '$1'")" ]; }
if [ "$RESET" = 1 ] || ! has_db GRAMS_ATT || ! has_db GRAMS_ERP || ! has_db GRAMS_PIC1; then
  for d in GRAMS_ATT GRAMS_ERP GRAMS_PIC1; do mdb -e "DROP DATABASE IF EXISTS \`$d\`"; done
  load GRAMS_ATT "$ROOT/db/attendance.sql"
  load GRAMS_ERP "$ROOT/db/erp.sql"
  load GRAMS_PIC1 "$ROOT/db/picture.sql"
  load GRAMS_ATT "$ROOT/db/data.sql"
fi
echo "start.sh: MariaDB on 127.0.0.1:$MDB_PORT, SQL Server stand-in on 127.0.0.1:$STANDIN_PORT"
