#!/usr/bin/env bash
# Part of the SQL Server stand-in (stubs/TdsServer): stops what pg-start.sh started (same environment settings).
set -uo pipefail
PGBIN=${PGBIN:-/usr/lib/postgresql/15/bin}
PGDATA_DIR=${PGDATA_DIR:-/tmp/lorvodor-pg}
STATE=${PGDATA_DIR}.started
[ -f "$STATE" ] || exit 0
while read -r quoi pid; do
  case $quoi in
    tds) ps -p "$pid" -o args= 2>/dev/null | grep -q TdsServer.exe && kill "$pid" ;;
    pg) if [ "$(id -u)" = 0 ]; then runuser -u postgres -- "$PGBIN/pg_ctl" -D "$PGDATA_DIR" -m fast -w stop >/dev/null
        else "$PGBIN/pg_ctl" -D "$PGDATA_DIR" -m fast -w stop >/dev/null; fi ;;
  esac
done < <(tac "$STATE")
rm -f "$STATE"
