#!/bin/bash
# Firebird for the program: starts Debian's firebird3.0 server on 127.0.0.1:3050 if it is not
# listening, makes it accept SYSDBA/masterkey, and when a database path is given that does not
# exist yet, creates it from src/TS_DBASE.sql.  Usage: ./setup-firebird.sh [/folder/TS_DBASE.FDB]
set -e
db=${1:+$(realpath -m "$1")}
cd "$(dirname "$0")"
ecoute() { (exec 3<>/dev/tcp/127.0.0.1/3050) 2>/dev/null; }
demarre() {
  service firebird3.0 start >/dev/null
  for i in $(seq 50); do ecoute && return; sleep 0.2; done
  echo "Firebird ne répond pas sur 127.0.0.1:3050" >&2; exit 1
}
ecoute || demarre
if ! fbsvcmgr localhost:service_mgr user SYSDBA password masterkey info_server_version >/dev/null 2>&1; then
  # Debian sets a random password: change it in the security database, server stopped.
  service firebird3.0 stop >/dev/null
  echo "CREATE OR ALTER USER SYSDBA PASSWORD 'masterkey'; COMMIT;" |
    runuser -u firebird -- isql-fb -q -user SYSDBA /var/lib/firebird/3.0/system/security3.fdb
  sed -i 's/^ISC_PASSWORD=.*/ISC_PASSWORD="masterkey"/' /etc/firebird/3.0/SYSDBA.password
  demarre
fi
[ -z "$db" ] || [ -e "$db" ] && exit 0
mkdir -p "$(dirname "$db")"
chgrp firebird "$(dirname "$db")" && chmod g+rwx "$(dirname "$db")"
{ echo "CREATE DATABASE 'localhost:$db' USER 'SYSDBA' PASSWORD 'masterkey' PAGE_SIZE 8192 DEFAULT CHARACTER SET UTF8;"
  cat src/TS_DBASE.sql; } | isql-fb -q -b -ch UTF8 || { rm -f "$db"; exit 1; }
