#!/usr/bin/env bash
# Starts the program under Mono; under Xvfb when there is no display.
set -euo pipefail
cd "$(dirname "$0")/.."
[ -f 002_FendeTec/src/bin/Debug/net48/FendeTec.exe ] || dotnet build FendeTec.slnx -nologo -v q
export MONO_IOMAP=all
cd 002_FendeTec/src/bin/Debug/net48
if [ -n "${DISPLAY:-}" ]; then exec mono FendeTec.exe; else exec xvfb-run -a mono FendeTec.exe; fi
