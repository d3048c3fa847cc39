#!/usr/bin/env bash
# Stand-ins for the outside servers (MI, quotes, card gateway, SMS, postcode lookup, update site):
# starts the server in the background and returns once it answers.
#   stubs/Services/start.sh <port> <folder>
# The server keeps what it is sent in <folder> (the update site's files are under <folder>/site),
# writes its log to <folder>/services.log and its process id to <folder>/services.pid
# (stop it with: kill $(cat <folder>/services.pid)).
set -u
exe="$(cd "$(dirname "$0")" && pwd)/bin/${BUILD_SLOT:+$BUILD_SLOT/}Debug/Services.exe"
[ $# -eq 2 ] || { echo "usage: $0 <port> <folder>" >&2; exit 2; }
[ -f "$exe" ] || { echo "Services: $exe is not built" >&2; exit 1; }
mkdir -p "$2"
log="$2/services.log"
mono "$exe" "$1" "$2" >"$log" 2>&1 &
pid=$!
echo "$pid" >"$2/services.pid"
for _ in $(seq 1 150); do
  if grep -q "Services ready" "$log"; then
    cat "$log"
    exit 0
  fi
  kill -0 "$pid" 2>/dev/null || break
  sleep 0.2
done
cat "$log" >&2
echo "Services: the server did not start" >&2
exit 1
