#!/usr/bin/env bash
# Builds and serves the Department Wise PSI report page: MariaDB, Debian's fastcgi-mono-server4 on src/, nginx in front.
#   ./run.sh start   build, start (creating the database the first time) and print the page's address
#   ./run.sh test    start, then run the tests against the started page
#   ./run.sh stop    stop nginx, fastcgi-mono-server4 and MariaDB (also when start found MariaDB already running)
set -e
cd "$(dirname "$0")"
ROOT=$PWD
PORT=${PORT:-8080}
FASTCGI_PORT=${FASTCGI_PORT:-9000}
RUN=${TMPDIR:-/tmp}/psi-report
URL=http://127.0.0.1:$PORT/PF/PFDeptWiseYearlyPsiReport.aspx

stop_site() {
    [ -f "$RUN/nginx.pid" ] && kill "$(cat "$RUN/nginx.pid")" 2>/dev/null && sleep 1 || true
    [ -f "$RUN/fastcgi.pid" ] && kill "$(cat "$RUN/fastcgi.pid")" 2>/dev/null || true
}

stop() {
    stop_site
    mysqladmin ping --silent >/dev/null 2>&1 && mysqladmin shutdown || true
}

start() {
    dotnet build src/App.vbproj
    mkdir -p "$RUN"
    if ! mysqladmin ping --silent >/dev/null 2>&1; then
        mkdir -p /run/mysqld && chown mysql:mysql /run/mysqld
        mysqld_safe > "$RUN/mysqld.log" 2>&1 &
        until mysqladmin ping --silent >/dev/null 2>&1; do sleep 1; done
    fi
    mysql -e "CREATE DATABASE IF NOT EXISTS psi; CREATE USER IF NOT EXISTS 'psi'@'localhost' IDENTIFIED BY 'psi'; GRANT ALL ON psi.* TO 'psi'@'localhost';"
    mysql psi < src/App_Data/schema.sql

    stop_site
    fastcgi-mono-server4 /applications=/:"$ROOT/src/" /socket=tcp:127.0.0.1:$FASTCGI_PORT > "$RUN/fastcgi.log" 2>&1 &
    echo $! > "$RUN/fastcgi.pid"

    cat > "$RUN/nginx.conf" <<CONF
pid $RUN/nginx.pid;
error_log $RUN/nginx-error.log;
events {}
http {
    include /etc/nginx/mime.types;
    access_log off;
    server {
        listen 127.0.0.1:$PORT;
        root $ROOT/src;
        location /javascript/ { alias /usr/share/javascript/; }
        location / {
            include /etc/nginx/fastcgi_params;
            fastcgi_param PATH_INFO "";
            fastcgi_param SCRIPT_FILENAME \$document_root\$fastcgi_script_name;
            fastcgi_pass 127.0.0.1:$FASTCGI_PORT;
        }
    }
}
CONF
    nginx -c "$RUN/nginx.conf" -p "$RUN"
    for i in $(seq 60); do
        curl -sf -o /dev/null "$URL" && break
        sleep 1
    done
    echo "The page: $URL"
}

case "$1" in
    start) start ;;
    stop) stop ;;
    test) start; PSI_URL=$URL PSI_SITE=$ROOT/src dotnet test tests/PsiReport.Tests.vbproj ;;
    *) echo "usage: $0 start|test|stop"; exit 2 ;;
esac
