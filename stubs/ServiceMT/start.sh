#!/bin/bash
# Stands in for the ServiceMT message integrator: builds and starts it under Mono if nothing listens on its port.
#   start.sh         start      start.sh --stop   stop
# Settings: SERVICEMT_PORT (8733), SERVICEMT_DIR (/tmp/servicemt: build, pid, log), SERVICEMT_LOG ($SERVICEMT_DIR/recibidos.txt).
set -e
here="$(cd "$(dirname "$0")" && pwd)"
dir="${SERVICEMT_DIR:-/tmp/servicemt}"
port="${SERVICEMT_PORT:-8733}"
export SERVICEMT_PORT="$port" SERVICEMT_LOG="${SERVICEMT_LOG:-$dir/recibidos.txt}"
listening() { (exec 3<>"/dev/tcp/127.0.0.1/$port") 2>/dev/null; }
if [ "$1" = "--stop" ]; then
    [ -f "$dir/servicemt.pid" ] && kill "$(cat "$dir/servicemt.pid")" 2>/dev/null || true
    rm -f "$dir/servicemt.pid"; exit 0
fi
listening && exit 0
mkdir -p "$dir"
dotnet build "$here/ServiceMT.vbproj" -nologo -v q -o "$dir/bin" >"$dir/build.log" 2>&1 || { cat "$dir/build.log"; exit 1; }
nohup mono "$dir/bin/ServiceMT.exe" >"$dir/servicemt.log" 2>&1 &
echo $! >"$dir/servicemt.pid"
for _ in $(seq 60); do listening && break; sleep 0.5; done
listening || { echo "ServiceMT did not start, see $dir/servicemt.log"; exit 1; }
echo "ServiceMT on 127.0.0.1:$port, decisions in $SERVICEMT_LOG"
