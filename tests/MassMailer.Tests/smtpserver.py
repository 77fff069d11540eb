# The SMTP server of the command-line mailer's test and run: Debian's aiosmtpd on localhost:587,
# which requires STARTTLS, takes only the user and password of cli/Config.cfg and stores each
# message as a file in MAILBOX/new. It accepts TLS 1.0, the only version Mono's SmtpClient offers.
# Use: /usr/bin/python3 smtpserver.py CERT KEY MAILBOX
import asyncio
import ssl
import sys
from aiosmtpd.handlers import Mailbox
from aiosmtpd.smtp import SMTP

cert, key, mailbox = sys.argv[1:4]
context = ssl.SSLContext(ssl.PROTOCOL_TLS_SERVER)
context.minimum_version = ssl.TLSVersion.TLSv1
context.set_ciphers("DEFAULT:@SECLEVEL=0")
context.load_cert_chain(cert, key)
loop = asyncio.new_event_loop()
loop.run_until_complete(loop.create_server(
    lambda: SMTP(Mailbox(mailbox), tls_context=context, require_starttls=True, loop=loop,
                 auth_callback=lambda mechanism, user, password: (user, password) == (b"massmailer", b"massmailer")),
    "localhost", 587))
loop.run_forever()
