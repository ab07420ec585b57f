#!/usr/bin/env bash
# Stands in for the mail server: starts the SMTP stand-in (Smtp.dll) on 127.0.0.1, which keeps every message it
# receives as a .eml file, and stops it.
#   bash stubs/Smtp/start.sh start|stop|status
# Settings (environment): ACC_SMTP_PORT (2525), ACC_MAIL_DIR (~/Mail). The program's .config names the same port
# (system.net/mailSettings/smtp/network host="127.0.0.1" port=...).
set -euo pipefail
here=$(cd "$(dirname "$0")" && pwd)
repo=$(cd "$here/../.." && pwd)
port=${ACC_SMTP_PORT:-2525}
mail=${ACC_MAIL_DIR:-$HOME/Mail}
run=/tmp/accwin-smtp.run
dll=$here/bin/Smtp.dll

answers() { (exec 3<>"/dev/tcp/127.0.0.1/$1") 2>/dev/null; }

stop_smtp() {
  [ -f "$run/smtp-$port.pid" ] || return 0
  local pid
  pid=$(cat "$run/smtp-$port.pid")
  kill "$pid" 2>/dev/null || true
  for _ in $(seq 1 50); do kill -0 "$pid" 2>/dev/null || break; sleep 0.1; done
  rm -f "$run/smtp-$port.pid"
}

start_smtp() {
  mkdir -p "$run" "$mail"
  local stale=
  if [ ! -f "$dll" ] || [ -n "$(find "$here" \( -name '*.cs' -o -name '*.csproj' \) -newer "$dll" -not -path '*/obj*' 2>/dev/null)" ]; then stale=1; fi
  if answers "$port"; then
    [ -n "$stale" ] && [ -f "$run/smtp-$port.pid" ] || return 0
    stop_smtp
  fi
  if [ -n "$stale" ]; then
    local out
    out=$(cd "$repo" && AccBuildTag= dotnet build "$here/Smtp.csproj" -nologo -v q -clp:ErrorsOnly 2>&1) || { echo "$out" >&2; exit 1; }
  fi
  nohup dotnet "$dll" "$port" "$mail" >"$run/smtp-$port.log" 2>&1 &
  echo $! >"$run/smtp-$port.pid"
  for _ in $(seq 1 100); do answers "$port" && return; sleep 0.1; done
  echo "SMTP stand-in did not start; see $run/smtp-$port.log" >&2; exit 1
}

case "${1:-start}" in
  start) start_smtp; echo "smtp 127.0.0.1:$port -> $mail";;
  stop) stop_smtp;;
  status) answers "$port" && echo "smtp stand-in on $port" || echo "smtp stand-in not running";;
  *) echo "usage: $0 start|stop|status" >&2; exit 2;;
esac
