#!/usr/bin/env bash
# Starts MariaDB (the web publishing database) on 127.0.0.1:3306 with the account the program
# uses (Connection.vb) and loads FTP_FOLHA.mysql.sql once. Usage: mariadb.sh start | stop
D=${FOLHA_MARIADB:-/tmp/folha-mariadb}
sql="$(cd "$(dirname "$0")" && pwd)/FTP_FOLHA.mysql.sql"
if [ "${1:-start}" = stop ]; then [ -f $D/pid ] && kill "$(cat $D/pid)"; exit 0; fi
mariadb-admin --socket=$D/sock -uroot ping >/dev/null 2>&1 && exit 0
mkdir -p $D
[ -d $D/data/mysql ] || mariadb-install-db --user=root --datadir=$D/data --auth-root-authentication-method=normal --skip-test-db >$D/install.log 2>&1
mariadbd --no-defaults --user=root --datadir=$D/data --socket=$D/sock --pid-file=$D/pid \
  --port=3306 --bind-address=127.0.0.1 --skip-name-resolve --log-error=$D/err.log >/dev/null 2>&1 &
for i in $(seq 1 60); do mariadb-admin --socket=$D/sock -uroot ping >/dev/null 2>&1 && break; sleep 1; done
if [ ! -f $D/loaded ]; then
  mariadb --socket=$D/sock -uroot -e "CREATE USER IF NOT EXISTS 'root'@'127.0.0.1'; ALTER USER 'root'@'127.0.0.1' IDENTIFIED BY '<senha>'; GRANT ALL ON *.* TO 'root'@'127.0.0.1' WITH GRANT OPTION; FLUSH PRIVILEGES;" &&
  mariadb --socket=$D/sock -uroot < "$sql" && touch $D/loaded
fi
