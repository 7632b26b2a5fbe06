#!/usr/bin/env bash
# Starts the provider's hosts on this machine, in the background, and returns once all three listen:
# the web host (customer list, logo, serial-number list) on 127.0.0.1:80, the FTP server on
# 127.0.0.1:21 (user and password of stubs/easyup.euk, files in /tmp/easyup-ftp) and the FTP proxy on
# 127.0.0.1:2121. Ports 80 and 21 need root.
set -euo pipefail
stubs=$(cd "$(dirname "$0")" && pwd)
ftp=/tmp/easyup-ftp
mkdir -p "$ftp/upload"

nohup python3 -m http.server 80 --bind 127.0.0.1 --directory "$stubs/www" >/tmp/easyup-www.log 2>&1 &
nohup /usr/bin/python3 -m pyftpdlib -i 127.0.0.1 -p 21 -w -d "$ftp" -u easyup -P geheim >/tmp/easyup-ftp.log 2>&1 &
ftp-proxy -d -f "$stubs/ftp-proxy.conf"

for port in 80 21 2121; do
  for _ in $(seq 50); do (exec 3<>"/dev/tcp/127.0.0.1/$port") 2>/dev/null && continue 2; sleep 0.2; done
  echo "nothing listens on port $port" >&2; exit 1
done
