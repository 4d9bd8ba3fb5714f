#!/usr/bin/env bash
# Brings up the QuateRa database: MariaDB with database QuateRa (user quatera / quatera), its
# tables, procedures and first rows from 002_QuateRa/sql, then the SQL Server stand-in
# (stubs/SqlServer) the web app connects to.
#   scripts/db.sh           load the SQL only when the database has no tables
#   scripts/db.sh --reset   drop the database and load it again
# Settings: QUATERA_SQL_PORT (stand-in port, default 1433), QUATERA_MARIADB (how the stand-in
# reaches MariaDB, default "Server=127.0.0.1;Port=3306").
set -eu
root=$(cd "$(dirname "$0")/.." && pwd)
sql=$root/002_QuateRa/sql
port=${QUATERA_SQL_PORT:-1433}
log=$root/var/sqlserver.log

# MariaDB (runs as root here and in CI, without systemd)
if ! mysqladmin ping >/dev/null 2>&1; then
  service mariadb start >/dev/null 2>&1 || { nohup mysqld_safe </dev/null >/dev/null 2>&1 & }
  for _ in $(seq 60); do mysqladmin ping >/dev/null 2>&1 && break; sleep 1; done
  mysqladmin ping >/dev/null
fi

if [ "${1:-}" = --reset ]; then mysql -e 'DROP DATABASE IF EXISTS QuateRa'; fi
mysql <<'EOF'
CREATE DATABASE IF NOT EXISTS QuateRa CHARACTER SET utf8mb4 COLLATE utf8mb4_unicode_ci;
CREATE USER IF NOT EXISTS 'quatera'@'localhost' IDENTIFIED BY 'quatera';
CREATE USER IF NOT EXISTS 'quatera'@'127.0.0.1' IDENTIFIED BY 'quatera';
GRANT ALL ON QuateRa.* TO 'quatera'@'localhost', 'quatera'@'127.0.0.1';
EOF
tables=$(mysql -N -e "SELECT COUNT(*) FROM information_schema.TABLES WHERE TABLE_SCHEMA = 'QuateRa'")
if [ "$tables" = 0 ]; then
  cat "$sql/schema.sql" "$sql/procedures.sql" "$sql/seed.sql" | mysql QuateRa
fi

# The stand-in, unless something already answers on its port
answers() { (exec 3<>"/dev/tcp/127.0.0.1/$port") 2>/dev/null; }
if ! answers; then
  mkdir -p "$root/var"
  if ! out=$(dotnet build "$root/stubs/SqlServer" -c Release -v q -nologo 2>&1); then
    echo "$out" >&2; exit 1
  fi
  QUATERA_SQL_PORT=$port QUATERA_MARIADB="${QUATERA_MARIADB:-Server=127.0.0.1;Port=3306}" \
    nohup dotnet run --project "$root/stubs/SqlServer" -c Release --no-build </dev/null >"$log" 2>&1 &
  for _ in $(seq 60); do answers && break; sleep 0.5; done
  answers || { echo "stand-in did not start on port $port, see $log" >&2; tail "$log" >&2; exit 1; }
fi
echo "QuateRa database ready; SQL Server stand-in on 127.0.0.1:$port (log: $log)"
