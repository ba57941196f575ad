#!/usr/bin/env bash
# Starts the stand-ins for the vendor's update/counter server and the licence server
# (stubs/StandIns/Server.vb) on 127.0.0.1:443: maps their host names and the two ping targets to
# this machine in /etc/hosts, and uses a throw-away certificate for them that Mono trusts.
# The server stops, and the names are taken back, when the process that ran this script ends, or with:
# stubs/servers.sh stop
# Usage (as root): stubs/servers.sh [DATA_FOLDER]; the vendor's answers are in DATA_FOLDER (see Server.vb).
set -e
here=$(cd "$(dirname "$0")" && pwd)
pkill -f "StandIns.exe server" || true
sed -i '/# dronedoc stand-ins$/d' /etc/hosts
[ "$1" = stop ] && exit 0
data=${1:-$(mktemp -d)}
mkdir -p "$data"
# The throw-away certificate is made at the first start on this machine and kept there.
work=$HOME/.config/dronedoc-standins
names="www.videotool.example www.vendor-updates.example www.licensing.example www.license-server.example"
if [ ! -f "$work/server.pfx" ]; then
    mkdir -p "$work"
    openssl req -x509 -newkey rsa:2048 -nodes -days 3650 -subj "/CN=DroneDoc stand-ins $(hostname) $(date +%s)" -keyout "$work/key.pem" -out "$work/cert.pem" \
        -addext "subjectAltName=$(printf 'DNS:%s,' $names | sed 's/,$//')" -addext "basicConstraints=critical,CA:TRUE" 2>/dev/null
    openssl pkcs12 -export -keypbe PBE-SHA1-3DES -certpbe PBE-SHA1-3DES -macalg sha1 -in "$work/cert.pem" -inkey "$work/key.pem" -out "$work/server.pfx" -passout pass:
    cert-sync --quiet --user "$work/cert.pem"
fi
echo "127.0.0.1 videotool.example google.de $names # dronedoc stand-ins" >> /etc/hosts
nohup mono "$here/StandIns/bin/Debug/net48/StandIns.exe" server --pfx "$work/server.pfx" --data "$data" --parent "$PPID" >"$work/server.log" 2>&1 &
for i in $(seq 50); do (exec 3<>/dev/tcp/127.0.0.1/443) 2>/dev/null && break; sleep 0.1; done
echo "stand-in servers on 127.0.0.1:443, data in $data"
