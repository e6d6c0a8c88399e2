#!/bin/sh
# Oracle サーバーの代替（スタブ）: MariaDB を Oracle モード（sql_mode=ORACLE）で 127.0.0.1:1521 に起動します。
# 初回はデータベース mate（利用者 mate/mate）を作り、src/schema.sql とサンプルデータ stubs/data.sql を入れます。
# 使い方: stubs/db.sh [start|reset|stop]   start: 起動（データはそのまま）、reset: 作り直して起動、stop: 停止
# データは $SK0310_DB_DIR（既定 /tmp/sk0310-db）に置きます。
set -e
HERE=$(cd "$(dirname "$0")" && pwd)
DIR=${SK0310_DB_DIR:-/tmp/sk0310-db}
CNF=$DIR/my.cnf
MODE=${1:-start}

ping() { mariadb-admin --defaults-file="$CNF" -uroot ping > /dev/null 2>&1; }

if [ "$MODE" != start ] && [ -f "$DIR/mysqld.pid" ]; then
    kill "$(cat "$DIR/mysqld.pid")" 2>/dev/null || true
    for i in $(seq 1 100); do [ -f "$DIR/mysqld.pid" ] || break; sleep 0.1; done
fi
[ "$MODE" = stop ] && exit 0
[ "$MODE" = reset ] && rm -rf "$DIR"
[ -f "$CNF" ] && ping && exit 0

NEW=
if [ ! -d "$DIR/data" ]; then
    NEW=1
    mkdir -p "$DIR"
    cat > "$CNF" <<CNF
[mysqld]
datadir=$DIR/data
socket=$DIR/mysqld.sock
pid-file=$DIR/mysqld.pid
port=1521
bind-address=127.0.0.1
user=$(id -un)
sql_mode=ORACLE
lower_case_table_names=1
character-set-server=utf8mb4
skip-log-bin
[client]
socket=$DIR/mysqld.sock
default-character-set=utf8mb4
CNF
    mariadb-install-db --defaults-file="$CNF" > "$DIR/install.log" 2>&1
fi
mariadbd --defaults-file="$CNF" > "$DIR/mariadbd.log" 2>&1 &
for i in $(seq 1 100); do ping && break; sleep 0.1; done
if [ -n "$NEW" ]; then
    mariadb --defaults-file="$CNF" -uroot <<SQL
CREATE DATABASE mate CHARACTER SET utf8mb4;
CREATE USER 'mate'@'127.0.0.1' IDENTIFIED BY 'mate';
GRANT ALL ON mate.* TO 'mate'@'127.0.0.1';
SQL
    mariadb --defaults-file="$CNF" -uroot mate < "$HERE/../src/schema.sql"
    mariadb --defaults-file="$CNF" -uroot mate < "$HERE/data.sql"
fi
echo "database stand-in: 127.0.0.1:1521 (data in $DIR)"
