#!/usr/bin/env bash
# Stand-in for the update server (docs.example and documentation.example), which can't be had
# here: openssl's s_server serves this folder over HTTPS on port 443 of this machine, with a
# self-signed certificate for both names that Mono is told to trust, and both names point here
# through /etc/hosts. Run as root; it leaves the server running in the background.
# The certificate is made once and kept in the machine's temporary folder, so that Mono's store
# holds the same one on every run; the server that an earlier run started is ended by its PID.
set -euo pipefail
here=$(cd "$(dirname "$0")" && pwd)
keys=${TMPDIR:-/tmp}/pubassist-update-server
mkdir -p "$keys"

grep -q "docs.example documentation.example" /etc/hosts || echo "127.0.0.1 docs.example documentation.example" >> /etc/hosts

if ! openssl x509 -checkend 86400 -noout -in "$keys/cert.pem" > /dev/null 2>&1; then
  openssl req -x509 -newkey rsa:2048 -nodes -days 365 -keyout "$keys/key.pem" -out "$keys/cert.pem" \
    -subj /CN=docs.example -addext subjectAltName=DNS:docs.example,DNS:documentation.example 2>/dev/null
fi
# cert-sync makes Mono's store match the bundle that it is given: the machine's CAs and this one.
cat /etc/ssl/certs/ca-certificates.crt "$keys/cert.pem" > "$keys/bundle.pem"
cert-sync --quiet "$keys/bundle.pem"

if [ -f "$keys/server.pid" ]; then kill "$(cat "$keys/server.pid")" 2> /dev/null || true; sleep 1; fi
cd "$here"
nohup openssl s_server -WWW -accept 443 -cert "$keys/cert.pem" -key "$keys/key.pem" > /dev/null 2>&1 &
echo $! > "$keys/server.pid"
sleep 1
echo "update server stand-in serving $here on https://docs.example and https://documentation.example"
