#!/usr/bin/env bash
# Builds the solution and runs the Visual Basic tests under Mono and Xvfb, one test class per
# process (the program keeps its state in modules, as one running copy does); ends with
# "N passed, N failed".
set -uo pipefail
cd "$(dirname "$0")/.."
dotnet build galrelin.sln -c Release -clp:ErrorsOnly -nologo || exit 1
packages=$(dotnet nuget locals global-packages -l | sed 's/^global-packages: //')
out=tests/galrelin.Tests/bin/Release/net48
# The runner sits beside the tests and the program's data, so Application.StartupPath is the program's folder.
cp "$packages"/xunit.runner.console/2.9.3/tools/net48/* "$out"/
cp -r 006_galrelin/src/bin/Release/net48/reports "$out"/
dotnet stubs/sqlserver/bin/Release/net10.0/sqlserver.dll 14330 > /dev/null &
sql=$!
dotnet stubs/vendorapi/bin/Release/net10.0/vendorapi.dll 14380 "$(mktemp -d)" > /dev/null &
vendor=$!
trap 'kill $sql $vendor 2>/dev/null' EXIT
for port in 14330 14380; do
  for i in $(seq 100); do (echo > /dev/tcp/127.0.0.1/$port) 2>/dev/null && break; sleep 0.2; done
done
export MONO_IOMAP=all NTLM_USER_FILE="$(pwd)/stubs/sqlserver/ntlm_user.txt"
passed=0
failed=0
for class in $(sed -n -E 's/^Public Class ([A-Za-z]+Tests)$/\1/p' tests/galrelin.Tests/*.vb); do
  log=$(mktemp)
  ( cd "$out" && XDG_CONFIG_HOME="$(mktemp -d)" timeout 900 xvfb-run -a mono xunit.console.exe galrelin.Tests.dll -noappdomain -class "galrelin.Tests.$class" ) > "$log" 2>&1
  grep -v -E '^\s+at ' "$log" | grep -E '\[FAIL\]|^\s+(Assert|System\.)|Total:' || true
  line=$(grep -E "Total: [0-9]+, Errors: [0-9]+, Failed: [0-9]+" "$log" | tail -n 1)
  if [ -z "$line" ]; then
    echo "$class: the test process ended without a summary"; tail -n 20 "$log"
    failed=$((failed + 1))
    continue
  fi
  total=$(sed -E 's/.*Total: ([0-9]+).*/\1/' <<<"$line")
  errors=$(sed -E 's/.*Errors: ([0-9]+).*/\1/' <<<"$line")
  fails=$(sed -E 's/.*Failed: ([0-9]+).*/\1/' <<<"$line")
  skipped=$(sed -E 's/.*Skipped: ([0-9]+).*/\1/' <<<"$line")
  passed=$((passed + total - fails - skipped))
  failed=$((failed + fails + errors))
done
echo "$passed passed, $failed failed"
[ "$failed" -eq 0 ] && [ "$passed" -gt 0 ]
