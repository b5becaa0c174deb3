#!/bin/sh
# Setup for the local stand-in of DreamNote's web service (server.py beside this file).
# Run as root; safe to run again. It maps the service's host names to 127.0.0.1, makes a
# throwaway CA and a server certificate outside git (in $STUB_STATE/ca), makes the system and
# Mono trust that CA, and starts server.py in the background on ports 80 and 40000.
set -e
HERE=$(cd "$(dirname "$0")" && pwd)
STUB_STATE=${STUB_STATE:-/tmp/dreamnote-stub}
export STUB_STATE
HOSTS="app.studyvendor.example app.example mirror.example service.example note.example notes.example cloud-notes.example homepage.example"
CA="$STUB_STATE/ca"
mkdir -p "$CA"

for h in $HOSTS; do
    grep -qE "^127\.0\.0\.1[[:space:]]+$h([[:space:]]|\$)" /etc/hosts || echo "127.0.0.1 $h" >> /etc/hosts
done

if [ ! -f "$CA/ca.crt" ] || [ ! -f "$CA/server.crt" ]; then
    openssl req -x509 -newkey rsa:2048 -nodes -sha256 -days 3650 -keyout "$CA/ca.key" -out "$CA/ca.crt" \
        -subj "/CN=DreamNote stand-in test CA" \
        -addext "basicConstraints=critical,CA:TRUE" -addext "keyUsage=critical,keyCertSign,cRLSign" 2>/dev/null
    openssl req -newkey rsa:2048 -nodes -sha256 -keyout "$CA/server.key" -out "$CA/server.csr" \
        -subj "/CN=app.studyvendor.example" 2>/dev/null
    {
        printf 'subjectAltName='; printf 'DNS:%s,' $HOSTS | sed 's/,$//'; echo
        echo "basicConstraints=CA:FALSE"
        echo "keyUsage=critical,digitalSignature,keyEncipherment"
        echo "extendedKeyUsage=serverAuth"
        echo "subjectKeyIdentifier=hash"
        echo "authorityKeyIdentifier=keyid,issuer"
    } > "$CA/server.ext"
    openssl x509 -req -sha256 -days 825 -in "$CA/server.csr" -CA "$CA/ca.crt" -CAkey "$CA/ca.key" \
        -CAcreateserial -extfile "$CA/server.ext" -out "$CA/server.crt" 2>/dev/null
fi

TRUSTED=/usr/local/share/ca-certificates/dreamnote-stub-ca.crt
if ! cmp -s "$CA/ca.crt" "$TRUSTED"; then
    cp "$CA/ca.crt" "$TRUSTED"
    update-ca-certificates >/dev/null 2>&1
    cert-sync /etc/ssl/certs/ca-certificates.crt >/dev/null
fi

PIDFILE="$STUB_STATE/server.pid"
if [ -f "$PIDFILE" ] && kill -0 "$(cat "$PIDFILE")" 2>/dev/null \
   && curl -s --max-time 2 http://127.0.0.1/win/online.php | grep -q online; then
    exit 0
fi
STUB_CERT="$CA/server.crt" STUB_KEY="$CA/server.key" \
    nohup python3 "$HERE/server.py" < /dev/null >> "$STUB_STATE/server.log" 2>&1 &
echo $! > "$PIDFILE"
i=0
until curl -s --max-time 2 https://app.studyvendor.example:40000/win/online.php | grep -q online \
   && curl -s --max-time 2 http://app.studyvendor.example/win/online.php | grep -q online; do
    i=$((i + 1))
    if [ $i -ge 50 ]; then
        echo "service stand-in did not answer; see $STUB_STATE/server.log" >&2
        exit 1
    fi
    sleep 0.2
done
