#!/bin/bash
set -e
cd "$(dirname "$0")"
dotnet build -o web/bin samm_componentes
pg_ctlcluster 15 main start || true
su postgres -c "psql -c \"CREATE ROLE samm LOGIN PASSWORD 'samm'\"; createdb -O samm samm" && PGPASSWORD=samm psql -qh 127.0.0.1 -U samm -f schema.sql || true
pkill -f fastcgi-mono && sleep 2 || true
fastcgi-mono-server4 /applications=/:$PWD/web /socket=tcp:127.0.0.1:9000 &>/tmp/fastcgi.log &
echo "pid /tmp/nginx.pid; events {} http { server { listen $(grep -o '127.0.0.1:[0-9]*' web/Web.config); root $PWD/web;
location / { include /etc/nginx/fastcgi_params; fastcgi_param SCRIPT_FILENAME \$document_root\$fastcgi_script_name;
fastcgi_param PATH_INFO \"\"; fastcgi_pass 127.0.0.1:9000; } } }" >/tmp/nginx.conf
nginx -s reload -c /tmp/nginx.conf 2>/dev/null || nginx -c /tmp/nginx.conf
until echo >/dev/tcp/127.0.0.1/9000; do sleep 1; done 2>/dev/null
