#!/usr/bin/env bash
# Starts the stand-ins that ScitPro's jobs need on this machine (the README names them):
#   NOAA's FTP server   pyftpdlib, anonymous and read-only, on 127.0.0.1:21, serving stubs/noaa,
#                       with tgftp.nws.noaa.gov mapped to 127.0.0.1 in /etc/hosts
#   the user's FTP      pyftpdlib on 127.0.0.1:2121, user scit, password scitpass, writable,
#                       into $SCITPRO_STUBS/upload
#   an SMTP server      msmtpd on 127.0.0.1:2525, user scit@localhost, password scitpass,
#                       each message stored as a file in $SCITPRO_STUBS/mail
set -eu
here=$(cd "$(dirname "$0")" && pwd)
state=${SCITPRO_STUBS:-/tmp/scitpro-stubs}
mkdir -p "$state/upload" "$state/mail"
grep -q 'tgftp\.nws\.noaa\.gov' /etc/hosts || echo '127.0.0.1 tgftp.nws.noaa.gov' >> /etc/hosts
started() { (exec 3<>"/dev/tcp/127.0.0.1/$1") 2>/dev/null; }
if ! started 21; then
  nohup /usr/bin/python3 -m pyftpdlib -i 127.0.0.1 -p 21 -d "$here/noaa" > "$state/noaa-ftp.log" 2>&1 &
fi
if ! started 2121; then
  nohup /usr/bin/python3 -m pyftpdlib -i 127.0.0.1 -p 2121 -w -d "$state/upload" -u scit -P scitpass > "$state/upload-ftp.log" 2>&1 &
fi
if ! started 2525; then
  nohup msmtpd --interface=127.0.0.1 --port=2525 --auth='scit@localhost,echo scitpass' \
    --command="sh -c 'cat > \$(mktemp $state/mail/XXXXXXXX.eml)' --" > "$state/smtp.log" 2>&1 &
fi
for port in 21 2121 2525; do
  for _ in $(seq 50); do started $port && break; sleep 0.2; done
  started $port || { echo "stand-in on port $port did not start" >&2; exit 1; }
done
