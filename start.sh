#!/usr/bin/env bash
# Installs what is missing, builds the site and starts PostgreSQL, the FastCGI Mono server and nginx
# on 127.0.0.1:$PORT (8080 by default). Run as root.
set -e
cd "$(dirname "$0")"
root=$(pwd)
PORT=${PORT:-8080}
FCGI_PORT=${FCGI_PORT:-9000}

missing=""
for package in mono-devel mono-fastcgi-server4 nginx-light postgresql binutils-mingw-w64-x86-64; do
    dpkg -s $package > /dev/null 2>&1 || missing="$missing $package"
done
if [ -n "$missing" ]; then
    apt-get update
    DEBIAN_FRONTEND=noninteractive apt-get install -y $missing
fi
[ -d node_modules/jquery ] || npm ci

service postgresql start
as_postgres() { (cd / && runuser -u postgres -- "$@"); }
as_postgres psql -tAc "SELECT 1 FROM pg_roles WHERE rolname = 'pharmacystore'" | grep -q 1 ||
    as_postgres psql -c "CREATE ROLE pharmacystore LOGIN PASSWORD 'pharmacystore'"
as_postgres psql -tAc "SELECT 1 FROM pg_database WHERE datname = 'pharmacystore'" | grep -q 1 ||
    as_postgres createdb -O pharmacystore pharmacystore
PGPASSWORD=pharmacystore psql -q -h localhost -U pharmacystore -d pharmacystore -v ON_ERROR_STOP=1 -f src/Database/schema.sql

dotnet build src/App.vbproj
dotnet build stubs/Stubs.vbproj

mkdir -p run
for pidfile in run/nginx.pid run/fastcgi.pid; do
    [ -f $pidfile ] && kill $(cat $pidfile) 2> /dev/null || true
done
sleep 1
nohup fastcgi-mono-server4 /applications=/:"$root/src" /socket=tcp:127.0.0.1:$FCGI_PORT > run/fastcgi.log 2>&1 &
echo $! > run/fastcgi.pid
sed -e "s#@ROOT@#$root#g" -e "s#@PORT@#$PORT#g" -e "s#@FCGI_PORT@#$FCGI_PORT#g" nginx.conf > run/nginx.conf
nginx -c "$root/run/nginx.conf"

curl -sf -o /dev/null --retry 60 --retry-delay 1 --retry-connrefused "http://127.0.0.1:$PORT/SignIn.axd"
echo "Sign in: http://127.0.0.1:$PORT/SignIn.axd?HoCode=1&UserCode=U1&UserName=admin&StoreCounter=1"
