#!/usr/bin/env bash
# Stands in for the SQL Server instance: starts PostgreSQL and the TDS stand-in (SqlServer.dll) in front of it,
# creates the company databases from database/ when they are missing, and stops both.
#   bash stubs/SqlServer/start.sh start|stop|status
# Settings (environment): ACC_SQL_PORT (14330), ACC_PG_PORT (54330), ACC_PG_DATA (/tmp/accwin-pg).
set -euo pipefail
here=$(cd "$(dirname "$0")" && pwd)
repo=$(cd "$here/../.." && pwd)
port=${ACC_SQL_PORT:-14330}
pgport=${ACC_PG_PORT:-54330}
pgdata=${ACC_PG_DATA:-/tmp/accwin-pg}
run=$pgdata.run
pgbin=$(ls -d /usr/lib/postgresql/*/bin 2>/dev/null | sort -V | tail -1)
dll=$here/bin/SqlServer.dll

as_pg() { if [ "$(id -u)" = 0 ]; then runuser -u postgres -- "$@"; else "$@"; fi; }
answers() { (exec 3<>"/dev/tcp/127.0.0.1/$1") 2>/dev/null; }

start_pg() {
  mkdir -p "$run"
  if [ ! -f "$pgdata/PG_VERSION" ]; then
    mkdir -p "$pgdata"
    [ "$(id -u)" = 0 ] && chown postgres: "$pgdata" "$run"
    # text sorts in Persian order, as under a Persian SQL Server collation (plain C order where ICU is missing)
    as_pg "$pgbin/initdb" -D "$pgdata" -U postgres -A trust -E UTF8 --locale=C.UTF-8 --locale-provider=icu --icu-locale=fa-IR >/dev/null 2>&1 ||
      { rm -rf "${pgdata:?}"/*; as_pg "$pgbin/initdb" -D "$pgdata" -U postgres -A trust -E UTF8 --locale=C.UTF-8 >/dev/null; }
  fi
  [ "$(id -u)" = 0 ] && chown postgres: "$run"
  if ! as_pg "$pgbin/pg_ctl" -D "$pgdata" status >/dev/null 2>&1; then
    as_pg "$pgbin/pg_ctl" -D "$pgdata" -w -l "$run/postgres.log" \
      -o "-c listen_addresses=127.0.0.1 -p $pgport -k $run -c fsync=off -c synchronous_commit=off -c full_page_writes=off -c max_connections=300" start >/dev/null
  fi
}

stop_tds() {
  [ -f "$run/tds-$port.pid" ] || return 0
  local pid
  pid=$(cat "$run/tds-$port.pid")
  kill "$pid" 2>/dev/null || true
  for _ in $(seq 1 50); do kill -0 "$pid" 2>/dev/null || break; sleep 0.1; done
  rm -f "$run/tds-$port.pid"
}

start_tds() {
  local stale=
  if [ ! -f "$dll" ] || [ -n "$(find "$here" \( -name '*.cs' -o -name '*.csproj' \) -newer "$dll" -not -path '*/obj*' 2>/dev/null)" ]; then stale=1; fi
  if answers "$port"; then
    # a stand-in this script started from older sources is restarted; any other one is left as it is
    [ -n "$stale" ] && [ -f "$run/tds-$port.pid" ] || return 0
    stop_tds
  fi
  if [ -n "$stale" ]; then
    local out
    out=$(cd "$repo" && AccBuildTag= dotnet build "$here/SqlServer.csproj" -nologo -v q -clp:ErrorsOnly 2>&1) || { echo "$out" >&2; exit 1; }
  fi
  nohup env ACC_PG="Host=127.0.0.1;Port=$pgport;Username=postgres;Database=postgres" dotnet "$dll" "$port" >"$run/tds-$port.log" 2>&1 &
  echo $! >"$run/tds-$port.pid"
  for _ in $(seq 1 100); do answers "$port" && return; sleep 0.2; done
  echo "SqlServer stand-in did not start; see $run/tds-$port.log" >&2; exit 1
}

# Loads database/schema/*.sql then database/sample/*.sql into each company database that is missing or whose
# scripts changed since it was loaded. A sample file names its database on a line "-- database: <name>"
# (or in USE [<name>]); a file that names none goes to "AccWin 1405".
sample_db() {
  local db
  db=$(grep -m1 -oP '^--\s*database:\s*\K.*\S' "$1" || true)
  [ -z "$db" ] && db=$(grep -m1 -ioP '^\s*USE\s+\[\K[^\]]+' "$1" || true)
  echo "${db:-AccWin 1405}"
}

load_db() {
  shopt -s nullglob
  local schema=("$repo"/database/schema/*.sql) samples=("$repo"/database/sample/*.sql) dbs=() f db
  [ ${#schema[@]} -eq 0 ] && return 0
  dbs=("AccWin 1405")
  for f in "${samples[@]}"; do dbs+=("$(sample_db "$f")"); done
  printf '%s\n' "${dbs[@]}" | sort -u | while IFS= read -r db; do
    local load=("${schema[@]}")
    for f in "${samples[@]}"; do [ "$(sample_db "$f")" = "$db" ] && load+=("$f"); done
    local hash
    hash=$(cat "${load[@]}" | sha1sum | cut -c1-40)
    tds --exists "$port" "$db" "$hash" && continue
    echo "loading database [$db] from database/" >&2
    tds --load "$port" "$db" "$hash" "${load[@]}" || echo "database [$db]: some statements failed (above)" >&2
  done
}

tds() { ACC_PG="Host=127.0.0.1;Port=$pgport;Username=postgres;Database=postgres" dotnet "$dll" "$@"; }

case "${1:-start}" in
  start)
    start_pg
    start_tds
    load_db
    echo "$port";;
  stop)
    stop_tds
    if [ -f "$pgdata/PG_VERSION" ] && as_pg "$pgbin/pg_ctl" -D "$pgdata" status >/dev/null 2>&1; then
      as_pg "$pgbin/pg_ctl" -D "$pgdata" -w -m fast stop >/dev/null
    fi;;
  status)
    answers "$port" && echo "stand-in on $port" || echo "stand-in not running"
    as_pg "$pgbin/pg_ctl" -D "$pgdata" status >/dev/null 2>&1 && echo "postgres on $pgport" || echo "postgres not running";;
  *) echo "usage: $0 start|stop|status" >&2; exit 2;;
esac
