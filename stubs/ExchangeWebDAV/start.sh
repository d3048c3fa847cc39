#!/usr/bin/env bash
# Stand-in for the Exchange server's WebDAV calendars: starts the server in the background and returns
# once it answers.
#   stubs/ExchangeWebDAV/start.sh <port> <folder> [<mailbox> ...]
# The mailboxes named are made under <folder>. The server writes its log to <folder>/server.log and its
# process id to <folder>/server.pid (stop it with: kill $(cat <folder>/server.pid)).
# It answers on http://127.0.0.1:<port>/exchange/<mailbox>.
set -u
exe="$(cd "$(dirname "$0")" && pwd)/bin/${BUILD_SLOT:+$BUILD_SLOT/}Debug/ExchangeWebDAV.exe"
[ $# -ge 2 ] || { echo "usage: $0 <port> <folder> [<mailbox> ...]" >&2; exit 2; }
[ -f "$exe" ] || { echo "ExchangeWebDAV: $exe is not built" >&2; exit 1; }
folder=$2
mkdir -p "$folder"
mono "$exe" "$@" >"$folder/server.log" 2>&1 &
pid=$!
echo "$pid" >"$folder/server.pid"
for _ in $(seq 1 150); do
  if grep -q "ExchangeWebDAV ready" "$folder/server.log"; then
    cat "$folder/server.log"
    exit 0
  fi
  kill -0 "$pid" 2>/dev/null || break
  sleep 0.2
done
cat "$folder/server.log" >&2
echo "ExchangeWebDAV: the server did not start" >&2
exit 1
