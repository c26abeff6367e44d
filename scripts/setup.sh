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

# Printer: CUPS with cups-pdf (it writes each job as a PDF file in ~/PDF of the user who
# prints), queue "PDF" as the default printer. cupsd is started here when it is not running.
if ! dpkg -s cups >/dev/null 2>&1 || ! dpkg -s printer-driver-cups-pdf >/dev/null 2>&1; then
    apt-get update -qq
    apt-get install -y -qq cups printer-driver-cups-pdf >/dev/null
fi
pgrep -x cupsd >/dev/null || cupsd
for i in $(seq 1 20); do lpstat -r >/dev/null 2>&1 && break; sleep 0.5; done
lpstat -p PDF >/dev/null 2>&1 || lpadmin -p PDF -E -v cups-pdf:/ -P /usr/share/ppd/cups-pdf/CUPS-PDF_opt.ppd 2>/dev/null
lpadmin -d PDF
