#!/usr/bin/python3
# SMTP server of this machine for the program's e-mail (started by scripts/setup.sh).
# Offers STARTTLS and AUTH (one account), and delivers each message to a Maildir per recipient:
#   <buzones>/<recipient address>/new/
# Usage: smtp_local.py HOST PORT CERT KEY USER PASSWORD BUZONES
import mailbox, os, signal, ssl, sys
from aiosmtpd.controller import Controller
from aiosmtpd.smtp import AuthResult, LoginPassword

host, port, cert, key, usuario, clave, buzones = sys.argv[1:8]


class Buzones:
    async def handle_DATA(self, server, session, envelope):
        for destino in envelope.rcpt_tos:
            carpeta = os.path.join(buzones, destino.lower())
            mailbox.Maildir(carpeta, create=True).add(envelope.original_content)
        return "250 OK"


def autenticar(server, session, envelope, mechanism, auth_data):
    ok = (isinstance(auth_data, LoginPassword) and auth_data.login.decode() == usuario
          and auth_data.password.decode() == clave)
    # handled=False: aiosmtpd itself answers a refused login (535), which it leaves to us otherwise.
    return AuthResult(success=ok, handled=False)


tls = ssl.create_default_context(ssl.Purpose.CLIENT_AUTH)
tls.load_cert_chain(cert, key)
# Mono's SmtpClient asks for TLS 1.0 only (SslProtocols.Default), signed with SHA-1.
tls.minimum_version = ssl.TLSVersion.TLSv1
tls.set_ciphers("DEFAULT:@SECLEVEL=0")
Controller(Buzones(), hostname=host, port=int(port), tls_context=tls,
           authenticator=autenticar, auth_required=True).start()
signal.pause()
