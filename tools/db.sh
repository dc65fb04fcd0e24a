#!/usr/bin/env bash
# The project's private MariaDB (it stands in for SQL Server): data in .data/mariadb, socket .data/mysqld.sock,
# port $CRM_DB_PORT (default 3307) on 127.0.0.1. Reuses the server when it already answers.
#   tools/db.sh [--fresh] [DATABASE [CONNECTIONS_FILE]]  start the server, create DATABASE from db/schema.sql when
#       it is missing (--fresh: drop and recreate it), write CONNECTIONS_FILE (default .data/connections.txt)
#   tools/db.sh --name   print the program's database name (read from src/AppMain.vb)
#   tools/db.sh --stop   stop the server
# Sourced (with arguments), it does the same and exports CRM_CONNECTIONS_FILE.

CRM_ROOT=$(cd "$(dirname "${BASH_SOURCE[0]}")/.." && pwd)
CRM_DATA=$CRM_ROOT/.data
CRM_SOCK=$CRM_DATA/mysqld.sock

crm_db_name() {  # the 4th argument of ConnectionManager.AddRequiredDataSourceItem(...)
  sed -n 's/.*AddRequiredDataSourceItem(\([^,]*,\)\{3\} *"\([^"]*\)".*/\2/p' "$CRM_ROOT/src/AppMain.vb" | head -n1
}

crm_sql() { mariadb --no-defaults --socket="$CRM_SOCK" -uroot "$@"; }

crm_db_ping() { mariadb-admin --no-defaults --socket="$CRM_SOCK" -uroot ping >/dev/null 2>&1; }

crm_db_start() {
  crm_db_ping && return 0
  local port=${CRM_DB_PORT:-3307} user=() pid i
  [ "$(id -u)" = 0 ] && user=(--user=root)
  mkdir -p "$CRM_DATA"
  if [ ! -d "$CRM_DATA/mariadb/mysql" ]; then
    echo "db: initialising $CRM_DATA/mariadb" >&2
    mariadb-install-db --no-defaults --datadir="$CRM_DATA/mariadb" "${user[@]}" \
      --auth-root-authentication-method=normal --lower-case-table-names=1 >"$CRM_DATA/mariadb-install.log" 2>&1 \
      || { echo "db: mariadb-install-db failed, see $CRM_DATA/mariadb-install.log" >&2; return 1; }
  fi
  echo "db: starting MariaDB on 127.0.0.1:$port (log: $CRM_DATA/mariadb.log)" >&2
  mariadbd --no-defaults --datadir="$CRM_DATA/mariadb" --socket="$CRM_SOCK" --port="$port" \
    --bind-address=127.0.0.1 --lower-case-table-names=1 "${user[@]}" </dev/null >>"$CRM_DATA/mariadb.log" 2>&1 &
  pid=$!
  for i in $(seq 60); do
    crm_db_ping && return 0
    kill -0 "$pid" 2>/dev/null || break
    sleep 0.5
  done
  echo "db: MariaDB did not answer; end of $CRM_DATA/mariadb.log:" >&2
  tail -n 15 "$CRM_DATA/mariadb.log" >&2
  return 1
}

crm_db_stop() {
  crm_db_ping || { echo "db: not running" >&2; return 0; }
  mariadb-admin --no-defaults --socket="$CRM_SOCK" -uroot shutdown || return 1
  local i; for i in $(seq 60); do [ -S "$CRM_SOCK" ] || return 0; sleep 0.5; done  # the socket goes last
}

crm_db() {
  local fresh=
  case ${1:-} in
    --name) crm_db_name; return ;;
    --stop) crm_db_stop; return ;;
    --fresh) fresh=1; shift ;;
  esac
  local db=${1:-$(crm_db_name)} file=${2:-$CRM_DATA/connections.txt}
  [ -n "$db" ] || { echo "db: no database name (none found in src/AppMain.vb)" >&2; return 1; }
  crm_db_start || return 1
  [ -n "$fresh" ] && { crm_sql -e "DROP DATABASE IF EXISTS \`$db\`" || return 1; }
  if [ -z "$(crm_sql -N -e "SELECT 1 FROM information_schema.SCHEMATA WHERE SCHEMA_NAME = '$db'")" ]; then
    [ -f "$CRM_ROOT/db/schema.sql" ] || { echo "db: $CRM_ROOT/db/schema.sql is missing" >&2; return 1; }
    echo "db: creating database $db from db/schema.sql" >&2
    crm_sql -e "CREATE DATABASE \`$db\` CHARACTER SET utf8mb4" &&
      crm_sql "$db" <"$CRM_ROOT/db/schema.sql" ||
      { crm_sql -e "DROP DATABASE IF EXISTS \`$db\`"; echo "db: loading db/schema.sql failed" >&2; return 1; }
  fi
  local port; port=$(crm_sql -N -e "SELECT @@port") || return 1  # a reused server keeps its own port
  mkdir -p "$(dirname "$file")"
  echo "|Server=127.0.0.1;Port=$port;Database=$db;User ID=root;Password=;" >"$file" || return 1
  CRM_CONNECTIONS_FILE=$(realpath "$file")
  export CRM_CONNECTIONS_FILE
}

crm_db "$@"
