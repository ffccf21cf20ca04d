# Sourced by start.sh and test.sh: installs what is missing (Mono, Xvfb, openbox, MariaDB), then
# starts MariaDB on 127.0.0.1:3307 with db/schema.sql and db/sample.sql (data in .db/ of this
# checkout) and, when there is no DISPLAY, Xvfb :99 with openbox. What is already running is kept.
top=$(cd "$(dirname "${BASH_SOURCE[0]}")/.." && pwd)
need=""
command -v mono >/dev/null || need="$need mono-complete"
command -v Xvfb >/dev/null || need="$need xvfb"
command -v openbox >/dev/null || need="$need openbox"
[ -x /usr/sbin/mariadbd ] || need="$need mariadb-server mariadb-client"
if [ -n "$need" ]; then
  apt-get update -qq
  DEBIAN_FRONTEND=noninteractive apt-get install -y -qq --no-install-recommends $need >/dev/null
fi

db=$top/.db
# A server already on the port (another checkout's) is kept and used.
if ! mariadb-admin -h127.0.0.1 -P3307 ping >/dev/null 2>&1; then
  if [ ! -d "$db/mysql" ]; then
    mkdir -p "$db"
    mariadb-install-db --datadir="$db" --auth-root-authentication-method=normal >/dev/null 2>&1
  fi
  /usr/sbin/mariadbd --datadir="$db" --socket="$db/sock" --port=3307 --bind-address=127.0.0.1 --user=root >"$db/server.log" 2>&1 &
  for i in $(seq 60); do mariadb-admin -S "$db/sock" -uroot ping >/dev/null 2>&1 && break; sleep 1; done
  if ! mariadb -S "$db/sock" -uroot -e "use wmsop" 2>/dev/null; then
    mariadb -S "$db/sock" -uroot -e "CREATE DATABASE wmsop; CREATE USER 'wmsop'@'localhost' IDENTIFIED BY 'wmsop', 'wmsop'@'127.0.0.1' IDENTIFIED BY 'wmsop'; GRANT ALL ON wmsop.* TO 'wmsop'@'localhost', 'wmsop'@'127.0.0.1';"
    mariadb -S "$db/sock" -uroot wmsop <"$top/db/schema.sql"
    mariadb -S "$db/sock" -uroot wmsop <"$top/db/sample.sql"
  fi
fi

if [ -z "${DISPLAY:-}" ]; then
  export DISPLAY=:99
  if ! pgrep -f "Xvfb :99" >/dev/null; then
    Xvfb :99 -screen 0 1280x1024x24 >/dev/null 2>&1 &
    for i in $(seq 30); do [ -e /tmp/.X11-unix/X99 ] && break; sleep 0.5; done
    openbox >/dev/null 2>&1 &
    sleep 1
  fi
fi
