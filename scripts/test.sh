#!/usr/bin/env bash
# Builds the solution and runs the tests under Mono (and Xvfb), then prints "N passed, N failed".
set -uo pipefail
cd "$(dirname "$0")/.."
dotnet build FendeTec.slnx -nologo -v q -clp:ErrorsOnly || exit 1
runner=$(ls -d "${NUGET_PACKAGES:-$HOME/.nuget/packages}"/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe)
export MONO_IOMAP=all
# Into a file, not a pipe: a daemon that a started program leaves behind (Dillo's dpid) keeps its
# output open, and a pipe would never end.
xvfb-run -a mono "$runner" FendeTec.Tests/bin/Debug/net48/FendeTec.Tests.dll "$@" >/tmp/fendetec-tests.log 2>&1
rc=$?
cat /tmp/fendetec-tests.log
linea=$(grep -E "Total: [0-9]+, Errors: [0-9]+, Failed: [0-9]+, Skipped: [0-9]+" /tmp/fendetec-tests.log | tail -n 1)
total=$(sed -E 's/.*Total: ([0-9]+).*/\1/' <<<"$linea")
errores=$(sed -E 's/.*Errors: ([0-9]+).*/\1/' <<<"$linea")
fallidos=$(sed -E 's/.*Failed: ([0-9]+).*/\1/' <<<"$linea")
omitidos=$(sed -E 's/.*Skipped: ([0-9]+).*/\1/' <<<"$linea")
if [ -z "$linea" ]; then echo "0 passed, 1 failed"; exit 1; fi
echo "$((total - fallidos - omitidos)) passed, $((fallidos + errores)) failed"
[ "$rc" -eq 0 ] && [ "$((fallidos + errores))" -eq 0 ]
