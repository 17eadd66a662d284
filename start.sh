#!/usr/bin/env bash
# Starts the program on http://127.0.0.1:8090/: PostgreSQL with the system's database (src/App_Data/samm.sql) and
# the ERP stand-in (stubs/erp.sql) loaded anew, the build, and Mono's FastCGI server behind nginx.
set -euo pipefail
cd "$(dirname "$0")"
pkill -f fastcgi-mono-server4 || true
[ -f /tmp/sammweb-nginx.pid ] && nginx -c /tmp/sammweb-nginx.conf -s stop || true
pg_ctlcluster 15 main start 2>/dev/null || true
su postgres -c "psql -q" <<'SQL'
DROP DATABASE IF EXISTS samm WITH (FORCE); DROP DATABASE IF EXISTS erp WITH (FORCE); DROP ROLE IF EXISTS samm;
CREATE ROLE samm LOGIN PASSWORD 'samm'; CREATE DATABASE samm OWNER samm; CREATE DATABASE erp OWNER samm;
SQL
PGPASSWORD=samm psql -q -h 127.0.0.1 -U samm -d samm -f src/App_Data/samm.sql
PGPASSWORD=samm psql -q -h 127.0.0.1 -U samm -d erp -f stubs/erp.sql
dotnet build src/sammweb.vbproj
setsid fastcgi-mono-server4 /applications=/:"$PWD/src" /socket=tcp:127.0.0.1:9000 > /tmp/sammweb-fastcgi.log 2>&1 < /dev/null &
cat > /tmp/sammweb-nginx.conf <<CONF
pid /tmp/sammweb-nginx.pid;
error_log /tmp/sammweb-nginx.log;
events {}
http {
    server {
        listen 127.0.0.1:8090;
        root $PWD/src;
        location / {
            include /etc/nginx/fastcgi_params;
            fastcgi_param SCRIPT_FILENAME \$document_root\$fastcgi_script_name;
            fastcgi_param PATH_INFO "";
            fastcgi_pass 127.0.0.1:9000;
        }
    }
}
CONF
nginx -c /tmp/sammweb-nginx.conf
for i in $(seq 60); do curl -sf -o /dev/null http://127.0.0.1:8090/interces_jalvenia_prueba.aspx && exit 0; sleep 2; done
echo "the pages did not answer; see /tmp/sammweb-fastcgi.log" >&2; exit 1
