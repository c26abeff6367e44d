#!/usr/bin/env bash
# Installs what the program needs on this machine (Debian) and prepares its services.
# Can run again on a machine where it already ran.
set -euo pipefail
cd "$(dirname "$0")/.."
export DEBIAN_FRONTEND=noninteractive

# xdg-utils and dillo: xdg-open shows the web pages the program opens in Dillo, a small X browser.
paquetes="mono-complete xvfb mariadb-server xdg-utils dillo"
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

# Correo: SMTP server on 127.0.0.1:2525 (the port the seeded parametros name), with STARTTLS and
# AUTH, delivering into one Maildir per recipient under /var/mail/fendetec/<address>/. Its
# self-signed certificate is added to the system's trusted CAs and to Mono's (cert-sync); Mono
# checks a host given as an IP against the DNS names of the certificate, hence DNS:127.0.0.1.
SMTP_USUARIO="${SMTP_USUARIO:-biblioteca@localhost}"
SMTP_CLAVE="${SMTP_CLAVE:-biblioteca}"
dpkg -s python3-aiosmtpd >/dev/null 2>&1 || { apt-get update -qq; apt-get install -y -qq python3-aiosmtpd >/dev/null; }
correo=/etc/fendetec-correo
if [ ! -f "$correo/smtp.crt" ]; then
    mkdir -p "$correo"
    openssl req -x509 -newkey rsa:2048 -nodes -days 3650 -subj "/CN=127.0.0.1" \
        -addext "subjectAltName=IP:127.0.0.1,DNS:127.0.0.1,DNS:localhost" \
        -keyout "$correo/smtp.key" -out "$correo/smtp.crt" 2>/dev/null
    cp "$correo/smtp.crt" /usr/local/share/ca-certificates/fendetec-smtp.crt
    update-ca-certificates >/dev/null 2>&1
    cert-sync /etc/ssl/certs/ca-certificates.crt >/dev/null
fi
mkdir -p /var/mail/fendetec
if ! (exec 3<>/dev/tcp/127.0.0.1/2525) 2>/dev/null; then
    nohup /usr/bin/python3 scripts/smtp_local.py 127.0.0.1 2525 "$correo/smtp.crt" "$correo/smtp.key" \
        "$SMTP_USUARIO" "$SMTP_CLAVE" /var/mail/fendetec >/var/log/fendetec-smtp.log 2>&1 &
    for i in $(seq 20); do (exec 3<>/dev/tcp/127.0.0.1/2525) 2>/dev/null && break; sleep 0.5; done
fi
