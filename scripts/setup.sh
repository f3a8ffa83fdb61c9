#!/usr/bin/env bash
# Installs and starts what the program needs on Debian: Mono, Xvfb and the Firebird 3 server, the
# program's user STOCKMASTER and its database (created from src/Database/STOCKS_DATABASE.sql only
# when missing, never wiped), the server's alias for the database path of the connection strings,
# and embedded mode's own client config in .firebird/ (point FIREBIRD at it). Each folder given as
# an argument (an output folder of the program) gets the libfbembed.so and C: links the program
# looks up in its working folder, and lets the server write backups into its Data/db/dbbackup.
set -euo pipefail
root=$(cd "$(dirname "$0")/.." && pwd)

need=()
for package in mono-complete xvfb firebird3.0-server firebird3.0-utils; do
    dpkg -s "$package" >/dev/null 2>&1 || need+=("$package")
done
if [ ${#need[@]} -gt 0 ]; then
    apt-get update -qq
    DEBIAN_FRONTEND=noninteractive apt-get install -y -qq "${need[@]}" >/dev/null
fi

pgrep -x firebird >/dev/null || /etc/init.d/firebird3.0 start >/dev/null
for _ in $(seq 30); do (exec 3<>/dev/tcp/127.0.0.1/3050) 2>/dev/null && break; sleep 1; done

alias='C:\Stocks LanriDor\Data\DB\DBLive\STOCKS_DATABASE.FDB'
database=/var/lib/firebird/3.0/data/STOCKS_DATABASE.FDB
conf=/etc/firebird/3.0/databases.conf
grep -qF "$alias =" "$conf" || echo "$alias = $database" >> "$conf"

# shellcheck disable=SC1091
. /etc/firebird/3.0/SYSDBA.password
gsec -user "$ISC_USER" -password "$ISC_PASSWORD" -display STOCKMASTER | grep -q STOCKMASTER ||
    gsec -user "$ISC_USER" -password "$ISC_PASSWORD" -add STOCKMASTER -pw YOUR_DB_PASSWORD
if [ ! -f "$database" ]; then
    # A user other than SYSDBA needs the right to create a database; SYSDBA grants it from a
    # scratch database that is dropped again.
    echo "CREATE DATABASE '127.0.0.1:$(dirname "$database")/grant.fdb' USER '$ISC_USER' PASSWORD '$ISC_PASSWORD';
          GRANT CREATE DATABASE TO USER STOCKMASTER; COMMIT; DROP DATABASE;" | isql-fb -q
    isql-fb -q -i "$root/src/Database/STOCKS_DATABASE.sql"
fi

# An embedded restore recreates the file as root; the setgid folder keeps it in the server's group.
chmod g+s "$(dirname "$database")"
chgrp firebird "$database"

fbclient=$(ldconfig -p | awk '/libfbclient\.so\.2 /{print $NF; exit}')
fblib=$(dirname "$(ls -d /usr/lib/*/firebird/3.0/plugins | head -n 1)")
mkdir -p "$root/.firebird"
echo "Providers = Engine12" > "$root/.firebird/firebird.conf"
echo "$alias = $database" > "$root/.firebird/databases.conf"
for item in firebird.msg plugins.conf plugins intl; do ln -sfn "$fblib/$item" "$root/.firebird/$item"; done

for folder in "$@"; do
    ln -sfn "$fbclient" "$folder/libfbembed.so"
    mkdir -p "$folder/C:"
    ln -sfn .. "$folder/C:/Stocks LanriDor"
    chgrp firebird "$folder/Data/db/dbbackup"
    chmod g+w "$folder/Data/db/dbbackup"
done
