#!/bin/bash
# Starts the local stand-ins ObveVik talks to (see stubs/*): MariaDB, the storage behind the
# SQL Server stand-in, and the SQL Server stand-in itself on 127.0.0.1:14330; then loads the
# T-SQL schema scripts into AMDatabase and dbComuni when those databases do not exist yet; then the
# web-service stand-ins (127.0.0.1:8085) and the SMTP stand-in (127.0.0.1:2525, mail in $DATA/mail).
# Idempotent: whatever already answers is left as it is. State lives in $OBVEVIK_DATA.
set -e
STUBS="$(cd "$(dirname "$0")" && pwd)"
ROOT="$(dirname "$STUBS")"
DATA="${OBVEVIK_DATA:-/tmp/obvevik-data}"
mkdir -p "$DATA"
DATA="$(cd "$DATA" && pwd)"
SOCK="$DATA/mariadb.sock"
MYSQL_PORT=3306
SQL_PORT=14330

aspetta() { # aspetta "what" command...: retries for 60 s
    local cosa="$1"; shift
    for _ in $(seq 1 120); do "$@" >/dev/null 2>&1 && return 0; sleep 0.5; done
    echo "start-services: $cosa does not answer" >&2; return 1
}

# --- MariaDB (storage of the SQL Server stand-in) ---
if ! mariadb-admin --socket="$SOCK" -uroot ping >/dev/null 2>&1; then
    if [ ! -d "$DATA/mariadb/mysql" ]; then
        mariadb-install-db --no-defaults --user=root --datadir="$DATA/mariadb" \
            --auth-root-authentication-method=socket --skip-test-db >"$DATA/mariadb-install.log" 2>&1
    fi
    mariadbd --no-defaults --user=root --datadir="$DATA/mariadb" --bind-address=127.0.0.1 \
        --port=$MYSQL_PORT --socket="$SOCK" --pid-file="$DATA/mariadb.pid" \
        --log-error="$DATA/mariadb.err" --lower-case-table-names=1 \
        --character-set-server=utf8mb4 --collation-server=utf8mb4_uca1400_as_ci \
        --innodb-strict-mode=0 --max-allowed-packet=256M --skip-log-bin >/dev/null 2>&1 &
    aspetta MariaDB mariadb-admin --socket="$SOCK" -uroot ping
fi
mariadb --socket="$SOCK" -uroot -e "CREATE USER IF NOT EXISTS 'obvevik'@'127.0.0.1' IDENTIFIED BY 'obvevik';
 CREATE USER IF NOT EXISTS 'obvevik'@'localhost' IDENTIFIED BY 'obvevik';
 GRANT ALL ON *.* TO 'obvevik'@'127.0.0.1'; GRANT ALL ON *.* TO 'obvevik'@'localhost';"

# --- SQL Server stand-in (stubs/SqlServer) ---
BIN="$DATA/sqlserver-bin"
if [ ! -f "$BIN/SqlServer.dll" ] || [ -n "$(find "$STUBS/SqlServer" -name '*.vb*' -newer "$BIN/SqlServer.dll" 2>/dev/null)" ]; then
    dotnet build "$STUBS/SqlServer/SqlServer.vbproj" -c Release -o "$BIN" -nologo -v q >"$DATA/sqlserver-build.log" 2>&1 \
        || { cat "$DATA/sqlserver-build.log" >&2; exit 1; }
fi
SQLSRV=(dotnet "$BIN/SqlServer.dll" --port $SQL_PORT --mysql-port $MYSQL_PORT)
if ! (exec 3<>/dev/tcp/127.0.0.1/$SQL_PORT) 2>/dev/null; then
    nohup "${SQLSRV[@]}" >"$DATA/sqlserver.log" 2>&1 &
    echo $! >"$DATA/sqlserver.pid"
    aspetta "SQL Server stand-in" bash -c "exec 3<>/dev/tcp/127.0.0.1/$SQL_PORT"
fi

# --- schema: loaded only into a database that does not exist yet ---
for pair in AMDatabase=AMDatabase.sql dbComuni=dbComuni.sql; do
    f="$ROOT/src/Database/${pair#*=}"
    [ -f "$f" ] && "${SQLSRV[@]}" --load "${pair%%=*}=$f"
done

# --- web-service stand-ins (licence, branch sync, web orders on 127.0.0.1:8085) ---
# (lines added by their developers go here)
WSBIN="$DATA/webservices-bin"
if [ ! -f "$WSBIN/WebServices.dll" ] || [ -n "$(find "$STUBS/WebServices" -name '*.vb*' -newer "$WSBIN/WebServices.dll" 2>/dev/null)" ]; then
    dotnet build "$STUBS/WebServices/WebServices.vbproj" -c Release -o "$WSBIN" -nologo -v q >"$DATA/webservices-build.log" 2>&1 \
        || { cat "$DATA/webservices-build.log" >&2; exit 1; }
fi
if ! (exec 3<>/dev/tcp/127.0.0.1/8085) 2>/dev/null; then
    WS_PROGETTO="$ROOT/src/ObveVik.vbproj" nohup dotnet "$WSBIN/WebServices.dll" >"$DATA/webservices.log" 2>&1 &
    echo $! >"$DATA/webservices.pid"
    aspetta "web-service stand-ins" bash -c "exec 3<>/dev/tcp/127.0.0.1/8085"
fi

# --- SMTP stand-in (127.0.0.1:2525): each message received lands as an .eml file in $DATA/mail ---
SMTPBIN="$DATA/smtp-bin"
if [ ! -f "$SMTPBIN/Smtp.dll" ] || [ -n "$(find "$STUBS/Smtp" -name '*.vb*' -newer "$SMTPBIN/Smtp.dll" 2>/dev/null)" ]; then
    dotnet build "$STUBS/Smtp/Smtp.vbproj" -c Release -o "$SMTPBIN" -nologo -v q >"$DATA/smtp-build.log" 2>&1 \
        || { cat "$DATA/smtp-build.log" >&2; exit 1; }
fi
if ! (exec 3<>/dev/tcp/127.0.0.1/2525) 2>/dev/null; then
    nohup dotnet "$SMTPBIN/Smtp.dll" --port 2525 --cartella "$DATA/mail" >"$DATA/smtp.log" 2>&1 &
    echo $! >"$DATA/smtp.pid"
    aspetta "SMTP stand-in" bash -c "exec 3<>/dev/tcp/127.0.0.1/2525"
fi

exit 0
