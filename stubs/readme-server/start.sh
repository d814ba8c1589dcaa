#!/usr/bin/env bash
# Stand-in for the online ReadMe host readme.example that Form2 of 001_GDMenuTextureManager downloads
# from: an HTTPS file server on 127.0.0.1:443 serving site/, with a self-signed certificate for
# readme.example that Mono trusts and a hosts line that points readme.example at this machine.
# Needs root, openssl, python3 and ca-certificates-mono. Safe to run again; a server already up for
# this site/ stays, one left from another copy of the repository is replaced.
set -eu
site=$(cd "$(dirname "$0")" && pwd)/site
crt=/usr/local/share/ca-certificates/readme.example.crt
key=/etc/ssl/private/readme.example.key
if [[ ! -f $crt ]]; then
  openssl req -x509 -newkey rsa:2048 -nodes -days 3650 -subj /CN=readme.example \
    -addext subjectAltName=DNS:readme.example -keyout "$key" -out "$crt" 2>/dev/null
  update-ca-certificates >/dev/null 2>&1
fi
grep -q ' readme.example$' /etc/hosts || printf '\n127.0.0.1 readme.example\n' >> /etc/hosts
if ! pgrep -f "serve_forever.* $site " >/dev/null; then
  pkill -f 'serve_forever.*/readme-server/site ' && sleep 1
  nohup python3 -c '
import functools, http.server, ssl, sys
server = http.server.ThreadingHTTPServer(("127.0.0.1", 443), functools.partial(http.server.SimpleHTTPRequestHandler, directory=sys.argv[1]))
context = ssl.SSLContext(ssl.PROTOCOL_TLS_SERVER)
context.load_cert_chain(sys.argv[2], sys.argv[3])
server.socket = context.wrap_socket(server.socket, server_side=True)
server.serve_forever()' "$site" "$crt" "$key" >/dev/null 2>&1 &
  for _ in $(seq 50); do (exec 3<>/dev/tcp/127.0.0.1/443) 2>/dev/null && break; sleep 0.1; done
fi
