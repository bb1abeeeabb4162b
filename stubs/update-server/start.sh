#!/usr/bin/env bash
# Stand-in for the update server (docs.example and documentation.example), which can't be had
# here: openssl's s_server serves this folder over HTTPS on port 443 of this machine, with a
# self-signed certificate for both names that Mono is told to trust, and both names point here
# through /etc/hosts. Run as root; it leaves the server running in the background.
set -euo pipefail
here=$(cd "$(dirname "$0")" && pwd)
keys=$(mktemp -d)

grep -q "docs.example documentation.example" /etc/hosts || echo "127.0.0.1 docs.example documentation.example" >> /etc/hosts

openssl req -x509 -newkey rsa:2048 -nodes -days 30 -keyout "$keys/key.pem" -out "$keys/cert.pem" \
  -subj /CN=docs.example -addext subjectAltName=DNS:docs.example,DNS:documentation.example 2>/dev/null
cert-sync "$keys/cert.pem" > /dev/null

pkill -f "openssl s_server -WWW -accept 443" || true
cd "$here"
nohup openssl s_server -WWW -accept 443 -cert "$keys/cert.pem" -key "$keys/key.pem" > /dev/null 2>&1 &
sleep 1
echo "update server stand-in serving $here on https://docs.example and https://documentation.example"
