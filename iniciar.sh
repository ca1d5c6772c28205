pkill nginx;pkill -f mono-server
set -e
apt-get update -qq
DEBIAN_FRONTEND=noninteractive apt-get install -yqq mono-devel mono-fastcgi-server4 nginx-light sqlite3 libsqliteodbc libodbc2
rm -f samm.db
sqlite3 samm.db <src/samm.sql
printf '[samm]\nDriver=SQLite3\nDatabase=%s\n' "$PWD/samm.db" >/etc/odbc.ini
dotnet build src -o src/bin
fastcgi-mono-server4 /applications=/:src /socket=tcp:127.0.0.1:9000 &>fastcgi.log &
nginx -c "$PWD/nginx.conf" &>nginx.log
