#!/usr/bin/env bash
# Installs what the program needs on this machine (Debian) and prepares its services.
# Can run again on a machine where it already ran.
set -euo pipefail
cd "$(dirname "$0")/.."
export DEBIAN_FRONTEND=noninteractive

paquetes="mono-complete xvfb mariadb-server"
faltan=""
for p in $paquetes; do dpkg -s "$p" >/dev/null 2>&1 || faltan="$faltan $p"; done
if [ -n "$faltan" ]; then
    apt-get update -qq
    apt-get install -y -qq $faltan >/dev/null
fi

# The database: MariaDB with its settings, the program's login and the database loaded from the seed.
bash scripts/setup-db.sh
