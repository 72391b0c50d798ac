# Stand-in for the mail server auth.smtp.1and1.fr that SendMail and ButtonCustomRequest_Click of
# PelviRel send through: Debian's aiosmtpd on 127.0.0.1:587 with STARTTLS and AUTH. It accepts the
# program's login and keeps each message as one file, <n>.eml, in the folder given.
# Usage: python3 server.py FOLDER CERT KEY   (stubs/start runs it with OPENSSL_CONF=openssl.cnf)
import pathlib, ssl, sys, time
from aiosmtpd.controller import Controller
from aiosmtpd.smtp import AuthResult

folder, cert, key = pathlib.Path(sys.argv[1]), sys.argv[2], sys.argv[3]
folder.mkdir(parents=True, exist_ok=True)


class Keep:
    async def handle_DATA(self, server, session, envelope):
        (folder / f"{len(list(folder.glob('*.eml'))) + 1}.eml").write_bytes(envelope.original_content)
        return "250 OK"


def login(server, session, envelope, mechanism, data):
    return AuthResult(success=(data.login, data.password) == (b"support@developer.example", b"<SMTP_PASSWORD>"))


context = ssl.create_default_context(ssl.Purpose.CLIENT_AUTH)
context.load_cert_chain(cert, key)
Controller(Keep(), hostname="127.0.0.1", port=587, tls_context=context, require_starttls=True,
           authenticator=login, auth_require_tls=True).start()
while True:
    time.sleep(3600)
