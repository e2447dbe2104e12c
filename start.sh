#!/usr/bin/env bash
# Starts ReturnForm24 against the e-return service stand-in (stubs/EReturnServer):
#   ./start.sh [D|F|C]     D dealer, F facilitation centre, C CSC centre; none keeps every tab.
# Builds what is missing or out of date, starts the stand-in on port 8724, runs the program with
# http_proxy pointing at it (so the program's connection check reaches this machine, not the
# internet) and stops the stand-in when the program ends.
set -euo pipefail
cd "$(dirname "$0")"
app=src/bin/Debug/net48/ReturnForm24.exe
server=stubs/EReturnServer/bin/Debug/net48/EReturnServer.exe

for exe in "$app" "$server"; do
  if [ ! -f "$exe" ] || [ -n "$(find src stubs \( -name bin -o -name obj \) -prune -o -newer "$exe" -type f -print | head -n 1)" ]; then
    dotnet build src/ReturnForm24.vbproj
    dotnet build stubs/EReturnServer/EReturnServer.vbproj
    break
  fi
done

mkdir -p "$HOME/Desktop"   # Reports writes its PDFs there
mono "$server" &
server_pid=$!
trap 'kill "$server_pid" 2>/dev/null || true' EXIT
for _ in $(seq 50); do
  (exec 3<>/dev/tcp/127.0.0.1/8724) 2>/dev/null && break
  sleep 0.2
done

cd src/bin/Debug/net48
MONO_IOMAP=all http_proxy=http://localhost:8724/ no_proxy=localhost,127.0.0.1 mono ReturnForm24.exe "$@"
