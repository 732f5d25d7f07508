#!/usr/bin/python3
"""Stand-in for the SMTP server that Comanda's licence request sends to (frmEnviarEmail -> src/EnviaEmail.vb:
smtp.mail.example, port 587, STARTTLS, a user and password). It is Debian's python3-aiosmtpd with:
  - a throw-away self-signed certificate for smtp.mail.example, made at start with openssl in FOLDER
    (FOLDER/smtp.mail.example.crt); a client trusts it, or the send fails on the certificate;
  - TLS 1.0 and SHA-1 signatures allowed (OpenSSL's security level 0), because Mono's SmtpClient offers
    nothing newer for STARTTLS; the program's code is left as it is;
  - any user and password accepted;
  - each message kept as a file in the Maildir FOLDER/mail (new/).
Usage (as root, for port 587; smtp.mail.example must resolve to this machine, README "E-mail"):
    /usr/bin/python3 stubs/smtp/smtp.py FOLDER
It prints "pronto" once it listens, and runs until it is stopped."""
import os, ssl, subprocess, sys, threading
from aiosmtpd.controller import Controller
from aiosmtpd.handlers import Mailbox
from aiosmtpd.smtp import AuthResult

HOST, PORT = 'smtp.mail.example', 587

pasta = os.path.abspath(sys.argv[1])
os.makedirs(pasta, exist_ok=True)
cert, chave = os.path.join(pasta, HOST + '.crt'), os.path.join(pasta, HOST + '.key')
subprocess.run(['openssl', 'req', '-x509', '-newkey', 'rsa:2048', '-nodes', '-days', '2', '-subj', '/CN=' + HOST,
                '-addext', 'subjectAltName=DNS:' + HOST, '-keyout', chave, '-out', cert],
               check=True, stdout=subprocess.DEVNULL, stderr=subprocess.DEVNULL)

contexto = ssl.SSLContext(ssl.PROTOCOL_TLS_SERVER)
contexto.load_cert_chain(cert, chave)
contexto.minimum_version = ssl.TLSVersion.MINIMUM_SUPPORTED
contexto.set_ciphers('DEFAULT:@SECLEVEL=0')


def aceita(server, session, envelope, mechanism, auth_data):
    return AuthResult(success=True)


servidor = Controller(Mailbox(os.path.join(pasta, 'mail')), hostname=HOST, port=PORT, tls_context=contexto,
                      authenticator=aceita, auth_require_tls=True)
servidor.start()
print('pronto', flush=True)
threading.Event().wait()
