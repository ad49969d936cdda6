#!/usr/bin/env bash
# Starts what stands in for the program's SQL Server: MariaDB with the program's database, and the
# TDS stand-in (SqlServer.exe, built by `dotnet build LanraTro.slnx`) on 127.0.0.1:1433, with the
# SQL Browser answer on UDP 1434 for `Data Source=127.0.0.1\SQLEXPRESS`. Safe to run again.
#
#   bash stubs/SqlServer/start.sh [--database NAME] [--reload]   start (default database LanraTro)
#   bash stubs/SqlServer/start.sh --stop                         stop the stand-in
#
# The database is created and 002_LanraTro/database/*.sql loaded into it, in name order, when it
# is new, or dropped and loaded anew with --reload. The MariaDB user is the one the program logs
# in with (UserSQL/PasswordSQL in 002_LanraTro/src/USR_VariablesGlobalesProyecto.vb).
set -euo pipefail
here="$(cd "$(dirname "$0")" && pwd)"
root="$(cd "$here/../.." && pwd)"
run="$root/run"
pidfile="$run/sqlserver.pid"
log="$run/sqlserver.log"
exe="$here/bin/Debug/net48/SqlServer.exe"
port=1433
sql_mode="MSSQL,NO_BACKSLASH_ESCAPES,STRICT_TRANS_TABLES"
database=LanraTro
reload=0
stop=0
while [ $# -gt 0 ]; do
    case "$1" in
        --database) database="$2"; shift ;;
        --reload) reload=1 ;;
        --stop) stop=1 ;;
        *) echo "start.sh: unknown option $1" >&2; exit 2 ;;
    esac
    shift
done

running() { [ -f "$pidfile" ] && kill -0 "$(cat "$pidfile")" 2>/dev/null; }
answers() { (exec 3<>"/dev/tcp/127.0.0.1/$port") 2>/dev/null; }

if [ "$stop" = 1 ]; then
    if running; then kill "$(cat "$pidfile")"; fi
    rm -f "$pidfile"
    exit 0
fi

sudo=""; [ "$(id -u)" = 0 ] || sudo="sudo"
db() { $sudo mariadb -u root "$@"; }

# MariaDB: installed by .ci/run (mariadb-server); started by its init script, or directly where
# there is none.
if ! command -v mariadbd >/dev/null; then
    $sudo apt-get install -y mariadb-server
fi
if ! $sudo mariadb-admin -u root ping >/dev/null 2>&1; then
    $sudo service mariadb start >/dev/null 2>&1 || true
    for _ in $(seq 60); do $sudo mariadb-admin -u root ping >/dev/null 2>&1 && break; sleep 0.5; done
fi
if ! $sudo mariadb-admin -u root ping >/dev/null 2>&1; then
    $sudo mkdir -p /run/mysqld && $sudo chown mysql:mysql /run/mysqld
    ($sudo mysqld_safe </dev/null >/dev/null 2>&1 &)
    for _ in $(seq 60); do $sudo mariadb-admin -u root ping >/dev/null 2>&1 && break; sleep 0.5; done
fi
$sudo mariadb-admin -u root ping >/dev/null

# The program's login.
vars="$root/002_LanraTro/src/USR_VariablesGlobalesProyecto.vb"
user="$(sed -n 's/.*Public UserSQL As String = "\(.*\)".*/\1/p' "$vars")"
password="$(sed -n 's/.*Public PasswordSQL As String = "\(.*\)".*/\1/p' "$vars")"
quote() { printf "'%s'" "$(printf '%s' "$1" | sed "s/'/''/g")"; }
for host in localhost 127.0.0.1; do
    db -e "CREATE USER IF NOT EXISTS $(quote "$user")@'$host' IDENTIFIED BY $(quote "$password");
           ALTER USER $(quote "$user")@'$host' IDENTIFIED BY $(quote "$password");
           GRANT ALL ON \`$database\`.* TO $(quote "$user")@'$host';
           GRANT SELECT ON mysql.proc TO $(quote "$user")@'$host';"
done

# The database and its schema.
exists="$(db -N -e "SELECT COUNT(*) FROM information_schema.SCHEMATA WHERE SCHEMA_NAME = $(quote "$database")")"
if [ "$exists" = 0 ] || [ "$reload" = 1 ]; then
    db -e "DROP DATABASE IF EXISTS \`$database\`; CREATE DATABASE \`$database\` CHARACTER SET utf8mb4"
    for f in "$root"/002_LanraTro/database/*.sql; do
        [ -e "$f" ] || continue
        db --init-command="SET SESSION sql_mode='$sql_mode'" "$database" < "$f" || { echo "start.sh: loading $f failed" >&2; exit 1; }
    done
fi

# The stand-in (started again when it has been built anew since it started).
if running && [ "$exe" -nt "$pidfile" ]; then
    kill "$(cat "$pidfile")"
    for _ in $(seq 50); do answers || break; sleep 0.1; done
    rm -f "$pidfile"
fi
if ! running; then
    if answers; then
        # Another checkout's stand-in serves the same MariaDB: use it.
        pgrep -f "SqlServer.exe --port $port" >/dev/null && { echo "start.sh: using the stand-in already on 127.0.0.1:$port" >&2; exit 0; }
        echo "start.sh: 127.0.0.1:$port is taken by another program" >&2
        exit 1
    fi
    [ -f "$exe" ] || { echo "start.sh: $exe is not built (dotnet build LanraTro.slnx)" >&2; exit 1; }
    mkdir -p "$run"
    nohup mono "$exe" --port "$port" </dev/null >>"$log" 2>&1 &
    echo $! >"$pidfile"
fi
for _ in $(seq 100); do answers && exit 0; running || break; sleep 0.2; done
echo "start.sh: the SQL Server stand-in does not answer on 127.0.0.1:$port (see $log)" >&2
exit 1
