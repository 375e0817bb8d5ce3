#!/usr/bin/env bash
# Starts the stand-in for the vendor's mail server (mail.bravelor.com:587), not the real one, on
# this machine: points mail.bravelor.com at 127.0.0.1, makes a certificate for it that Mono
# trusts, and runs stubs/mail_server.py in the background.
# Usage: stubs/start_mail_server.sh [FOLDER]   (messages are kept in FOLDER, /tmp/convtext-mail by default)
set -euo pipefail
here=$(cd "$(dirname "$0")" && pwd)
folder=${1:-/tmp/convtext-mail}
SUDO=""
[ "$(id -u)" = 0 ] || SUDO=sudo

grep -q "^127.0.0.1 mail.bravelor.com$" /etc/hosts || echo "127.0.0.1 mail.bravelor.com" | $SUDO tee -a /etc/hosts >/dev/null

# One certificate, made once and kept: Mono picks the first trusted one of a subject, so a second
# one for mail.bravelor.com would not be trusted.
tls=${XDG_CACHE_HOME:-$HOME/.cache}/convtext-mail-stand-in
mkdir -p "$tls"
[ -s "$tls/cert.pem" ] || openssl req -x509 -newkey rsa:2048 -nodes -days 3650 -subj "/CN=mail.bravelor.com" \
    -addext "subjectAltName=DNS:mail.bravelor.com" -keyout "$tls/key.pem" -out "$tls/cert.pem" 2>/dev/null
cert-sync --quiet --user "$tls/cert.pem"

mkdir -p "$folder"
if pgrep -f "$here/mail_server.py" >/dev/null; then
    $SUDO pkill -f "$here/mail_server.py"
    while pgrep -f "$here/mail_server.py" >/dev/null; do sleep 0.1; done
fi
nohup $SUDO /usr/bin/python3 "$here/mail_server.py" "$tls/cert.pem" "$tls/key.pem" "$folder" 127.0.0.1 587 \
    > "$tls/server.log" 2>&1 &
for _ in $(seq 100); do
    (exec 3<>/dev/tcp/127.0.0.1/587) 2>/dev/null && { echo "mail stand-in started; messages in $folder, log in $tls/server.log"; exit 0; }
    sleep 0.1
done
cat "$tls/server.log" >&2
exit 1
