#!/usr/bin/env bash
# Builds the program, starts the stand-ins on 127.0.0.1 and runs galrelin.exe with Mono from its own folder.
set -euo pipefail
cd "$(dirname "$0")"
dotnet build galrelin.sln -c Release -clp:ErrorsOnly -nologo
root=$(pwd)
dotnet stubs/sqlserver/bin/Release/net10.0/sqlserver.dll 14330 &
sql=$!
mkdir -p "$HOME/.vendorapi"
dotnet stubs/vendorapi/bin/Release/net10.0/vendorapi.dll 14380 "$HOME/.vendorapi" &
vendor=$!
trap 'kill $sql $vendor 2>/dev/null' EXIT
for port in 14330 14380; do
  for i in $(seq 100); do (echo > /dev/tcp/127.0.0.1/$port) 2>/dev/null && break; sleep 0.2; done
done
export MONO_IOMAP=all NTLM_USER_FILE="$root/stubs/sqlserver/ntlm_user.txt"
cd 006_galrelin/src/bin/Release/net48
mono galrelin.exe
