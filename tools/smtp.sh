#!/bin/bash
# Local SMTP sink for the paint report e-mail (EmailSend, SMTP with STARTTLS): Debian's aiosmtpd on
# 127.0.0.1:${SMTP_PORT:-2525}, storing each message as one file in run/mail/new (a Maildir). Its
# certificate (CN localhost, made here with openssl) is added to Mono's certificate store with
# cert-sync, so the program's SmtpClient trusts it; Mono's TLS client offers only signature
# algorithms that OpenSSL 3 refuses at its default security level, so the sink runs with its own
# OpenSSL configuration at level 0. The e-mail options (tab_opzioni_invio_report) point at it with
# server "localhost" and this port. Safe to run twice.
set -e
ROOT="$(cd "$(dirname "$0")/.." && pwd)"
DIR="$ROOT/run/smtp"
PORT="${SMTP_PORT:-2525}"
mkdir -p "$DIR" "$ROOT/run/mail/tmp" "$ROOT/run/mail/new" "$ROOT/run/mail/cur"
if [ ! -f "$DIR/cert.pem" ]; then
  # a new OU for each certificate keeps it apart from older ones in Mono's store (Mono picks a
  # trusted certificate by its subject)
  openssl req -x509 -newkey rsa:2048 -nodes -days 3650 -subj "/OU=$(date +%s%N | md5sum | cut -c1-8)/CN=localhost" \
    -addext "subjectAltName=DNS:localhost,IP:127.0.0.1" -keyout "$DIR/key.pem" -out "$DIR/cert.pem" 2>/dev/null
fi
cert-sync --quiet --user "$DIR/cert.pem" >/dev/null 2>&1 || true
printf 'openssl_conf = init\n[init]\nssl_conf = ssl\n[ssl]\nsystem_default = tls\n[tls]\nCipherString = DEFAULT:@SECLEVEL=0\n' >"$DIR/openssl.cnf"
if ! (exec 3<>"/dev/tcp/127.0.0.1/$PORT") 2>/dev/null; then
  OPENSSL_CONF="$DIR/openssl.cnf" nohup aiosmtpd -n -l "127.0.0.1:$PORT" --tlscert "$DIR/cert.pem" --tlskey "$DIR/key.pem" \
    -c aiosmtpd.handlers.Mailbox "$ROOT/run/mail" >"$DIR/smtp.log" 2>&1 &
  echo $! >"$DIR/smtp.pid"
  for i in $(seq 1 20); do (exec 3<>"/dev/tcp/127.0.0.1/$PORT") 2>/dev/null && break; sleep 0.3; done
fi
echo "SMTP sink ready on 127.0.0.1:$PORT (STARTTLS), messages in $ROOT/run/mail/new"
