#!/usr/bin/env bash
# Sets this machine up for the update-server stand-in (stubs/UpdateServer): maps the update servers'
# host names to 127.0.0.1, makes a CA and a certificate for both names in /etc/update-server
# (server.pfx is the one UpdateServer.exe serves HTTPS with), and has Mono trust the CA. Run as root.
set -euo pipefail
names="download.updates.example download.fabrikam.example"
for name in $names; do
  grep -q "[[:space:]]$name\$" /etc/hosts || echo "127.0.0.1 $name" >> /etc/hosts
done
mkdir -p /etc/update-server
cd /etc/update-server
[ -f server.pfx ] && exit 0
openssl req -x509 -newkey rsa:2048 -nodes -days 3650 -subj "/CN=Update server stand-in CA" -keyout ca.key -out ca.crt
openssl req -newkey rsa:2048 -nodes -subj "/CN=download.updates.example" -keyout server.key -out server.csr
echo "subjectAltName=DNS:${names// /,DNS:}" > names.ext
openssl x509 -req -in server.csr -CA ca.crt -CAkey ca.key -CAcreateserial -days 3650 -extfile names.ext -out server.crt
openssl pkcs12 -export -inkey server.key -in server.crt -passout pass: -keypbe PBE-SHA1-3DES -certpbe PBE-SHA1-3DES -macalg sha1 -out server.pfx
cp ca.crt /usr/local/share/ca-certificates/update-server-stand-in.crt
update-ca-certificates
