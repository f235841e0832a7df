#!/usr/bin/env bash
# Starts the program here: Mono on the current X display ($DISPLAY), with -s, the Windows shell
# stand-in, and the licence service stand-in on 127.0.0.1 (port $LICENCE_PORT, default 8731).
set -euo pipefail
cd "$(dirname "$0")"
port="${LICENCE_PORT:-8731}"
dotnet build src/SELRIVEL.vbproj -nologo -v q
dotnet build stubs/LicenceServer/LicenceServer.vbproj -nologo -v q
. stubs/mono-env.sh
mono stubs/LicenceServer/bin/Debug/net48/LicenceServer.exe "$port" 2.0.0 &
server=$!
trap 'kill $server' EXIT
# The web service URL setting points at the stand-in.
sed -i "s|<value>http[^<]*BELNEFEN.asmx</value>|<value>http://127.0.0.1:$port/RMA/BELNEFEN.asmx</value>|" src/bin/Debug/net48/SELRIVEL.exe.config
cd src/bin/Debug/net48
mono SELRIVEL.exe -s
