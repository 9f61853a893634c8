#!/bin/bash
# Starts the program under Mono with the stand-ins it needs: the SQL Server replacement on
# 127.0.0.1:14330 (databases in run/data), the mail server on 127.0.0.1:2525 (mails in run/mail),
# and run/C:\windows\server.txt pointing at the first. Xvfb is started when there is no display.
set -euo pipefail
root="$(cd "$(dirname "$0")" && pwd)"
[ -e "$root/NewPensionScheme/bin/Debug/NewPensionScheme.exe" ] || dotnet build "$root/NewPensionScheme.slnx"
mkdir -p "$root/run/data" "$root/run/mail"
cd "$root/run"
if [ -z "${DISPLAY:-}" ]; then
  Xvfb :77 -screen 0 1280x1024x24 >/dev/null 2>&1 & pids="$!"
  export DISPLAY=:77
fi
mono "$root/stubs/SqlServer/bin/Debug/SqlServer.exe" 14330 "$root/run/data" "$root/NewPensionScheme/NewPensionScheme.sql" & pids="${pids:-} $!"
mono "$root/stubs/SmtpServer/bin/Debug/SmtpServer.exe" 2525 "$root/run/mail" & pids="$pids $!"
trap 'kill $pids 2>/dev/null' EXIT
printf '127.0.0.1,14330\nsa\n' > 'C:\windows\server.txt'
sleep 1
PATH="$root/stubs:$PATH" mono "$root/NewPensionScheme/bin/Debug/NewPensionScheme.exe"
