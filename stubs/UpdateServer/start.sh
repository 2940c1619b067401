#!/usr/bin/env bash
# Starts the stand-in for the vendor's update and upload servers (stubs/UpdateServer): makes a
# certificate authority and a server certificate for updates.vendorsite.example and upload.example,
# trusts the authority for Mono, maps both names to 127.0.0.1 and serves .run/server/files.
set -e
root=$(cd "$(dirname "$0")/../.." && pwd)
run="$root/.run/server"
mkdir -p "$run/files"
cd "$run"
if [ ! -f server.pfx ]; then
    openssl req -x509 -newkey rsa:2048 -nodes -days 3650 -subj "/CN=RalleLio stand-in CA $(date +%s%N)" -keyout ca.key -out ca.crt 2>/dev/null
    openssl req -newkey rsa:2048 -nodes -subj "/CN=updates.vendorsite.example" -keyout server.key -out server.csr 2>/dev/null
    echo "subjectAltName=DNS:updates.vendorsite.example,DNS:upload.example" > san.ext
    openssl x509 -req -in server.csr -CA ca.crt -CAkey ca.key -CAcreateserial -days 3650 -extfile san.ext -out server.crt 2>/dev/null
    openssl pkcs12 -export -passout pass: -inkey server.key -in server.crt -out server.pfx
fi
cert-sync --user ca.crt >/dev/null
grep -q "updates.vendorsite.example" /etc/hosts || echo "127.0.0.1 updates.vendorsite.example upload.example" >> /etc/hosts
cp "$root"/stubs/UpdateServer/files/* files/
dotnet build "$root/stubs/Module/Module.vbproj" -nologo -v q -o "$root/stubs/Module/bin/out" >/dev/null
cp "$root/stubs/Module/bin/out/module.exe" files/silentupdate.exe
dotnet build "$root/stubs/UpdateServer/UpdateServer.vbproj" -nologo -v q -o "$run/bin" >/dev/null
pkill -f "bin/UpdateServer.dll" 2>/dev/null && sleep 1 || true
nohup dotnet bin/UpdateServer.dll "$run/files" "$run/server.pfx" > server.log 2>&1 &
echo $! > server.pid
for i in $(seq 1 30); do
    curl -sf --cacert ca.crt https://updates.vendorsite.example/checkUpdate.txt >/dev/null && exit 0
    sleep 1
done
echo "update server stand-in did not start" >&2
exit 1
