#!/usr/bin/env bash
# Stand-in for the mail server mailserver.example (SMTP, port 25) that Functions.EmailHelper.SendEmail sends through:
# Debian's python3-aiosmtpd on 127.0.0.1:25, storing every mail it receives in the Maildir /var/mail/obreren-smtp
# (one file per mail under new/). Idempotent (root): (re)starts its own server. The host name is pointed at
# 127.0.0.1 by /etc/hosts.
set -euo pipefail
maildir=/var/mail/obreren-smtp
pidfile=/run/obreren-smtp.pid

if [ -f "$pidfile" ] && kill -0 "$(cat "$pidfile")" 2>/dev/null; then
  kill "$(cat "$pidfile")"
  while kill -0 "$(cat "$pidfile" 2>/dev/null)" 2>/dev/null; do sleep 0.2; done
fi
mkdir -p "$maildir/tmp" "$maildir/new" "$maildir/cur"
setsid /usr/bin/python3 -m aiosmtpd -n -l 127.0.0.1:25 -c aiosmtpd.handlers.Mailbox "$maildir" \
  </dev/null >/var/log/obreren-smtp.log 2>&1 &
echo $! > "$pidfile"
for _ in $(seq 50); do
  (exec 3<>/dev/tcp/127.0.0.1/25) 2>/dev/null && exit 0
  sleep 0.2
done
echo "SMTP stand-in did not start" >&2; exit 1
