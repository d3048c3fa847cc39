#!/usr/bin/env bash
# Stand-in for the crmWS web service: starts the server in the background and returns once it answers.
#   stubs/crmWS/start.sh <port> <dbfile> [<user> <password>]
# With a user and password, a missing database is first made (empty, with that first user).
# The server writes its log to <dbfile>.log and its process id to <dbfile>.pid
# (stop it with: kill $(cat <dbfile>.pid)). It answers on http://127.0.0.1:<port>/crmWS.asmx.
set -u
exe="$(cd "$(dirname "$0")" && pwd)/bin/${BUILD_SLOT:+$BUILD_SLOT/}Debug/crmWS.exe"
[ $# -eq 2 ] || [ $# -eq 4 ] || { echo "usage: $0 <port> <dbfile> [<user> <password>]" >&2; exit 2; }
[ -f "$exe" ] || { echo "crmWS: $exe is not built" >&2; exit 1; }
port=$1
db=$2
if [ ! -f "$db" ] && [ $# -eq 4 ]; then
  mono "$exe" setup "$db" "$3" "$4" || exit 1
fi
mono "$exe" "$port" "$db" >"$db.log" 2>&1 &
pid=$!
echo "$pid" >"$db.pid"
for _ in $(seq 1 150); do
  if grep -q "crmWS ready" "$db.log"; then
    cat "$db.log"
    exit 0
  fi
  kill -0 "$pid" 2>/dev/null || break
  sleep 0.2
done
cat "$db.log" >&2
echo "crmWS: the server did not start" >&2
exit 1
