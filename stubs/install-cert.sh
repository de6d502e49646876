#!/bin/bash
# STAND-IN for the V-PFR client certificate that the tax authority issues. Makes a self-signed
# certificate whose subject holds the CertName setting ("KasaMiddle Test PFR") and installs it,
# with Mono's certmgr, into the current user's My store (with its key), and into the system's CA
# certificates, so that Komunikacija's lookup with validOnly finds it valid.
set -e
name="${1:-KasaMiddle Test PFR}"
if certmgr -list -c My 2>/dev/null | grep -q "CN=$name"; then exit 0; fi
dir=$(mktemp -d)
openssl req -x509 -newkey rsa:2048 -nodes -days 3650 -subj "/CN=$name" -keyout "$dir/key.pem" -out "$dir/cert.pem" 2>/dev/null
openssl pkcs12 -export -inkey "$dir/key.pem" -in "$dir/cert.pem" -out "$dir/cert.pfx" -passout pass:kasa -keypbe PBE-SHA1-3DES -certpbe PBE-SHA1-3DES -macalg sha1
certmgr -add -c -p kasa My "$dir/cert.pfx" >/dev/null
cp "$dir/cert.pem" /usr/local/share/ca-certificates/kasamiddle-test-pfr.crt
update-ca-certificates >/dev/null 2>&1
rm -rf "$dir"
