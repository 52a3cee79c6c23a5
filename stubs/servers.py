# Stand-ins for the outside servers the program talks to, run on this machine (stubs/start):
# - the mail server smtp.gmail.com:587: a real SMTP server (aiosmtpd) with STARTTLS that keeps each
#   message whole in the Maildir under the folder given as the first argument. Any sign-in is
#   accepted: the mail provider's sign-in service is not rebuilt.
# - the address lookup http://whatismyip.com/automation/n09230945.asp on port 80: answers the
#   caller's own address, as seen on the connection, as plain text.
import ssl
import sys
from http.server import BaseHTTPRequestHandler, ThreadingHTTPServer

from aiosmtpd.controller import Controller
from aiosmtpd.handlers import Mailbox
from aiosmtpd.smtp import AuthResult

state = sys.argv[1]
context = ssl.create_default_context(ssl.Purpose.CLIENT_AUTH)
context.set_ciphers("DEFAULT@SECLEVEL=0")
context.load_cert_chain(state + "/cert.pem", state + "/key.pem")


class AddressLookup(BaseHTTPRequestHandler):
    def do_GET(self):
        if self.path != "/automation/n09230945.asp":
            self.send_error(404)
            return
        body = self.client_address[0].encode()
        self.send_response(200)
        self.send_header("Content-Type", "text/plain")
        self.send_header("Content-Length", str(len(body)))
        self.end_headers()
        self.wfile.write(body)


Controller(Mailbox(state + "/Maildir"), hostname="127.0.0.1", port=587, tls_context=context,
           require_starttls=True, authenticator=lambda *args: AuthResult(success=True)).start()
ThreadingHTTPServer(("127.0.0.1", 80), AddressLookup).serve_forever()
