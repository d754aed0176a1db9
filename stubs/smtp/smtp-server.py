# Starts Debian's SMTP server (python3-aiosmtpd) as MoistRoom2 needs it here: on HOST:PORT, STARTTLS
# required before mail or login (TLS 1.0 allowed: Mono's SmtpClient offers no other version), one
# login account, and each mail kept in a Maildir.
# Usage: smtp-server.py HOST PORT MAILDIR CERT KEY USER PASSWORD
import ssl
import sys
import threading

from aiosmtpd.controller import Controller
from aiosmtpd.handlers import Mailbox
from aiosmtpd.smtp import AuthResult

host, port, maildir, cert, key, user, password = sys.argv[1:8]


def authenticate(server, session, envelope, mechanism, auth_data):
    return AuthResult(success=(auth_data.login, auth_data.password) == (user.encode(), password.encode()))


tls = ssl.SSLContext(ssl.PROTOCOL_TLS_SERVER)
tls.minimum_version = ssl.TLSVersion.TLSv1
tls.set_ciphers("DEFAULT:@SECLEVEL=0")
tls.load_cert_chain(cert, key)
Controller(Mailbox(maildir), hostname=host, port=int(port), tls_context=tls, require_starttls=True,
           authenticator=authenticate).start()
threading.Event().wait()
