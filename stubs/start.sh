#!/usr/bin/env bash
# Readies this machine for the server stand-ins (stubs/Servers) and starts them in the background:
# /etc/hosts points their host names at 127.0.0.1 (api.example at 127.0.0.2), a local CA signs
# their HTTPS certificate and is trusted (Mono's store too, through ca-certificates-mono). Run as root.
# Usage: bash stubs/start.sh DATA_FOLDER   (with licencias.json, busqueda.json and chats.json)
set -euo pipefail
here=$(cd "$(dirname "$0")" && pwd)
data=$(cd "${1:?usage: start.sh DATA_FOLDER}" && pwd)
work=/tmp/lordania-stubs
mkdir -p "$work"

for line in "127.0.0.2 api.example" "127.0.0.1 "{strapi.licencias.example,apify.epayco.co,www.google.com,web.whatsapp.com,api.ipify.org}; do
  grep -qx "$line" /etc/hosts || echo "$line" >> /etc/hosts
done

if [ ! -f "$work/server.pfx" ]; then
  openssl req -x509 -newkey rsa:2048 -nodes -days 365 -subj "/CN=LordaNia stubs CA $(date +%s)" \
    -keyout "$work/ca.key" -out "$work/ca.crt" 2>/dev/null
  openssl req -newkey rsa:2048 -nodes -subj "/CN=LordaNia stubs" \
    -keyout "$work/server.key" -out "$work/server.csr" 2>/dev/null
  printf 'subjectAltName=DNS:api.example,DNS:apify.epayco.co,DNS:www.google.com,DNS:web.whatsapp.com\nextendedKeyUsage=serverAuth\n' > "$work/server.ext"
  openssl x509 -req -in "$work/server.csr" -CA "$work/ca.crt" -CAkey "$work/ca.key" -CAcreateserial \
    -days 365 -extfile "$work/server.ext" -out "$work/server.crt" 2>/dev/null
  openssl pkcs12 -export -in "$work/server.crt" -inkey "$work/server.key" -out "$work/server.pfx" -passout pass:
  cp "$work/ca.crt" /usr/local/share/ca-certificates/lordania-stubs.crt
  update-ca-certificates >/dev/null
fi

dotnet build "$here/Servers/Servers.vbproj" -o "$work/bin" -nologo -v q >/dev/null
pkill -f "$work/bin/Servers.dll" || true
nohup dotnet "$work/bin/Servers.dll" "$work/server.pfx" "$data/licencias.json" "$data/busqueda.json" "$data/chats.json" \
  > "$work/server.log" 2>&1 &
for _ in $(seq 100); do
  curl -sf http://api.ipify.org >/dev/null && exit 0
  sleep 0.2
done
cat "$work/server.log"
exit 1
