# Stand-in for the SMTP server the programs mail to: Debian's aiosmtpd, printing each message it
# receives. It asks for STARTTLS before it takes a message or a login, and accepts any login.
# Usage: sink.py HOST PORT CERT KEY
import ssl, sys, time
from aiosmtpd.controller import Controller
from aiosmtpd.handlers import Debugging
from aiosmtpd.smtp import AuthResult

context = ssl.SSLContext(ssl.PROTOCOL_TLS_SERVER)
# Mono's SmtpClient speaks TLS 1.0, which OpenSSL's default security level refuses
context.minimum_version = ssl.TLSVersion.TLSv1
context.set_ciphers("DEFAULT:@SECLEVEL=0")
context.load_cert_chain(sys.argv[3], sys.argv[4])
Controller(Debugging(sys.stdout), hostname=sys.argv[1], port=int(sys.argv[2]), tls_context=context,
           require_starttls=True, authenticator=lambda *args: AuthResult(success=True)).start()
while True:
    time.sleep(3600)
