# Stand-in for https://downloads.example, where the update check and the update download of
# PelviRel go: Debian's python3 http.server over TLS on 127.0.0.1:443, serving the web stand-in's
# folder. Usage: python3 https.py FOLDER CERT KEY   (stubs/start runs it with OPENSSL_CONF set to
# stubs/mail/openssl.cnf, which lets Mono's TLS client in)
import functools, http.server, ssl, sys

folder, cert, key = sys.argv[1:4]
server = http.server.ThreadingHTTPServer(
    ("127.0.0.1", 443), functools.partial(http.server.SimpleHTTPRequestHandler, directory=folder))
context = ssl.create_default_context(ssl.Purpose.CLIENT_AUTH)
context.load_cert_chain(cert, key)
server.socket = context.wrap_socket(server.socket, server_side=True)
server.serve_forever()
