#!/usr/bin/env bash
# Stand-ins for the servers ZalvaTix talks to, and the program started against them:
#  - the update server: python3 -m http.server on 127.0.0.1 serving stubs/updates
#    (Version.txt, changelog.txt) and the built program as Calculator.exe;
#  - the mail server: Python's smtpd DebuggingServer on 127.0.0.1, which prints each mail.
# The program runs from a copy of its build folder whose ZalvaTix.exe.config points at them.
# Usage: stubs/start-standins.sh   (after building; needs a display, or run it under xvfb-run -a)
set -euo pipefail
root="$(cd "$(dirname "$0")/.." && pwd)"
build="$root/src/bin/Debug/net48"
http_port="${UPDATE_PORT:-8765}"
smtp_port="${SMTP_PORT:-2525}"
work="${TMPDIR:-/tmp}/zalvatix-standins"   # a fixed folder, so that the settings of one run stay for the next
rm -rf "$work"
mkdir -p "$work/app" "$work/updates"
cp -r "$build"/. "$work/app/"
cp "$root"/stubs/updates/* "$work/updates/"
cp "$build/ZalvaTix.exe" "$work/updates/Calculator.exe"
sed -i -e "s#https://updates.example/Calculator/#http://127.0.0.1:$http_port/#" \
       -e "s#host=\"smtp.gmail.com\" port=\"587\" enableSsl=\"true\"#host=\"127.0.0.1\" port=\"$smtp_port\" enableSsl=\"false\"#" \
       "$work/app/ZalvaTix.exe.config"
python3 -m http.server "$http_port" --bind 127.0.0.1 --directory "$work/updates" > "$work/http.log" 2>&1 &
http_pid=$!
python3 -m smtpd -n -c DebuggingServer "127.0.0.1:$smtp_port" &
smtp_pid=$!
trap 'kill $http_pid $smtp_pid 2>/dev/null || true' EXIT
echo "update server: http://127.0.0.1:$http_port/  mail server: 127.0.0.1:$smtp_port  program: $work/app"
MONO_IOMAP=all mono "$work/app/ZalvaTix.exe" "$@"
