#!/usr/bin/env bash
# Starts the program's database on this machine: MariaDB (own data folder under out/), the database erp_1
# loaded from db/*.sql in name order when new, the SQL Server stand-in (out/bin/SqlServer.exe) on port 1433 and
# the SMS gateway stand-in (out/bin/SmsGateway.exe, texts kept in out/sms.txt) on port 1580.
# Safe to call again while they run. Ports: ERP_SQL_PORT (1433), ERP_MARIADB_PORT (3307), ERP_SMS_PORT (1580).
set -e
export PATH="$PATH:/usr/sbin:/usr/bin"
cd "$(dirname "$0")/.."
D=$PWD/out/mariadb; S=$D/mysqld.sock; P=${ERP_MARIADB_PORT:-3307}; Q=${ERP_SQL_PORT:-1433}; G=${ERP_SMS_PORT:-1580}
M="mariadb -S $S -u root"
O="--user=root --datadir=$D/data --lower-case-table-names=1"
if ! $M -e "select 1" >/dev/null 2>&1; then
  mkdir -p $D
  [ -d $D/data/mysql ] || mariadb-install-db --no-defaults $O --auth-root-authentication-method=normal --skip-test-db >$D/install.log 2>&1
  setsid mariadbd --no-defaults $O --socket=$S --port=$P --bind-address=127.0.0.1 --pid-file=$D/mariadb.pid \
    --sql-mode=NO_BACKSLASH_ESCAPES,NO_ENGINE_SUBSTITUTION --character-set-server=utf8mb4 \
    --collation-server=utf8mb4_unicode_ci --log-error=$D/error.log </dev/null >/dev/null 2>&1 &
  for i in $(seq 120); do $M -e "select 1" >/dev/null 2>&1 && break; sleep 0.5; done
  $M -e "select 1" >/dev/null || { cat $D/error.log; exit 1; }
fi
if [ -z "$($M -N -e "show databases like 'erp_1'")" ]; then
  $M -e "create database erp_1"
  for f in db/*.sql; do
    [ -e "$f" ] || continue
    $M erp_1 <"$f" || { echo "loading $f failed"; $M -e "drop database erp_1"; exit 1; }
  done
fi
if ! (exec 3<>/dev/tcp/127.0.0.1/$Q) 2>/dev/null; then
  setsid mono out/bin/SqlServer.exe $Q "Server=127.0.0.1;Port=$P;User ID=root;Password=" </dev/null >>$D/sqlserver.log 2>&1 &
  for i in $(seq 60); do (exec 3<>/dev/tcp/127.0.0.1/$Q) 2>/dev/null && break; sleep 0.5; done
  (exec 3<>/dev/tcp/127.0.0.1/$Q) 2>/dev/null || { tail $D/sqlserver.log; exit 1; }
fi
if ! (exec 3<>/dev/tcp/127.0.0.1/$G) 2>/dev/null; then
  setsid mono out/bin/SmsGateway.exe $G out/sms.txt </dev/null >>out/sms.log 2>&1 &
  for i in $(seq 60); do (exec 3<>/dev/tcp/127.0.0.1/$G) 2>/dev/null && break; sleep 0.5; done
  (exec 3<>/dev/tcp/127.0.0.1/$G) 2>/dev/null || { tail out/sms.log; exit 1; }
fi
