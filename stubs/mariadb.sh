#!/usr/bin/env bash
# Stand-in for the range's database server: MariaDB from Debian on 127.0.0.1:3306, run as root, with the
# database, user and tables of schema.sql. Creates its data folder (FUNSHOOT_DB, default /tmp/funshoot-db) and
# starts the server unless it runs already.
set -e
here=$(cd "$(dirname "$0")" && pwd)
dir=${FUNSHOOT_DB:-/tmp/funshoot-db}
sql() { mariadb -S "$dir/sock" -u root "$@"; }
[ -d "$dir/mysql" ] || mariadb-install-db --user=root --datadir="$dir" >"$dir.log" 2>&1
if ! sql -e 'SELECT 1' >/dev/null 2>&1; then
    setsid mariadbd --user=root --datadir="$dir" --socket="$dir/sock" --port=3306 --bind-address=127.0.0.1 \
        >>"$dir.log" 2>&1 < /dev/null &
    for _ in $(seq 60); do sql -e 'SELECT 1' >/dev/null 2>&1 && break; sleep 0.5; done
fi
sql < "$here/schema.sql"
