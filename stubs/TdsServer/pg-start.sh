#!/usr/bin/env bash
# Part of the SQL Server stand-in (stubs/TdsServer): starts PostgreSQL (own data folder, loopback only, trust auth)
# and the TDS stand-in under mono, each only when it is not running yet; pg-stop.sh stops what this script started.
# Settings (environment): PGDATA_DIR (/tmp/lorvodor-pg), PGPORT (55432), TDSPORT (14330), PGBIN (/usr/lib/postgresql/15/bin).
set -euo pipefail
HERE="$(cd "$(dirname "${BASH_SOURCE[0]}")" && pwd)"
PGBIN=${PGBIN:-/usr/lib/postgresql/15/bin}
PGDATA_DIR=${PGDATA_DIR:-/tmp/lorvodor-pg}
PGPORT=${PGPORT:-55432}
TDSPORT=${TDSPORT:-14330}
STATE=${PGDATA_DIR}.started
# As root, PostgreSQL runs as the postgres user.
en_pg() { if [ "$(id -u)" = 0 ]; then runuser -u postgres -- "$@"; else "$@"; fi; }
ecoute() { (exec 3<>"/dev/tcp/127.0.0.1/$1") 2>/dev/null; }

# The stand-in's install step, as installing LocalDB does: the registry key BD.EstLocalDBInstalle reads (Mono's registry).
csharp -e 'Microsoft.Win32.Registry.LocalMachine.CreateSubKey(@"SOFTWARE\Microsoft\Microsoft SQL Server Local DB\Installed Versions\11.0").Close();'

if ! "$PGBIN/pg_isready" -q -h 127.0.0.1 -p "$PGPORT"; then
  if [ ! -s "$PGDATA_DIR/PG_VERSION" ]; then
    mkdir -p "$PGDATA_DIR"
    [ "$(id -u)" = 0 ] && chown postgres: "$PGDATA_DIR"
    en_pg "$PGBIN/initdb" -D "$PGDATA_DIR" -U postgres --auth=trust --encoding=UTF8 --locale=C.UTF-8 \
      --locale-provider=icu --icu-locale=fr-CA >/dev/null
  fi
  en_pg "$PGBIN/pg_ctl" -D "$PGDATA_DIR" -l "$PGDATA_DIR/postgresql.log" -w \
    -o "-p $PGPORT -c listen_addresses=127.0.0.1 -k $PGDATA_DIR" start >/dev/null
  echo pg >> "$STATE"
fi

if ! ecoute "$TDSPORT"; then
  EXE=${TDS_EXE:-}
  for f in "$HERE/bin/Release/TdsServer.exe" "$HERE/bin/Debug/TdsServer.exe"; do
    [ -z "$EXE" ] && [ -f "$f" ] && EXE=$f
  done
  if [ -z "$EXE" ]; then
    dotnet build "$HERE/TdsServer.vbproj" -nologo -v q >/dev/null
    EXE=$HERE/bin/Debug/TdsServer.exe
  fi
  nohup mono "$EXE" "Port=$TDSPORT" "PgPort=$PGPORT" > "${PGDATA_DIR}-tds.log" 2>&1 &
  echo "tds $!" >> "$STATE"
  for _ in $(seq 1 60); do ecoute "$TDSPORT" && break; sleep 0.5; done
  ecoute "$TDSPORT" || { echo "TdsServer did not start, see ${PGDATA_DIR}-tds.log" >&2; exit 1; }
fi
