#!/usr/bin/env python3
"""Stand-in for the vendor's mail server (mail.bravelor.com, port 587), not the real one.

frm_SendMail sends through that server with STARTTLS and a login; this serves the same on this
machine through aiosmtpd: STARTTLS with the certificate given, any login accepted, and each message
kept as a file in the folder given (with its envelope as X-Envelope- lines on top) and printed.

Usage: mail_server.py CERT KEY FOLDER [HOST] [PORT]
"""
import pathlib
import ssl
import sys
import threading
import time

from aiosmtpd.controller import Controller
from aiosmtpd.smtp import AuthResult


class KeepMessages:
    def __init__(self, folder):
        self.folder = folder

    async def handle_DATA(self, server, session, envelope):
        envelope_lines = [f"X-Envelope-From: {envelope.mail_from}"]
        envelope_lines += [f"X-Envelope-To: {rcpt}" for rcpt in envelope.rcpt_tos]
        data = ("\r\n".join(envelope_lines) + "\r\n").encode() + envelope.original_content
        path = self.folder / f"{time.time_ns()}.eml"
        path.write_bytes(data)
        print(f"kept {path}\n{data.decode('utf-8', 'replace')}", flush=True)
        return "250 Message accepted for delivery"


def accept_any_login(server, session, envelope, mechanism, auth_data):
    return AuthResult(success=True)


def main():
    cert, key, folder = sys.argv[1:4]
    host = sys.argv[4] if len(sys.argv) > 4 else "127.0.0.1"
    port = int(sys.argv[5]) if len(sys.argv) > 5 else 587
    folder = pathlib.Path(folder)
    folder.mkdir(parents=True, exist_ok=True)

    context = ssl.create_default_context(ssl.Purpose.CLIENT_AUTH)
    context.load_cert_chain(cert, key)
    # Mono's TLS client offers only signature algorithms that OpenSSL 3 refuses at its default level.
    context.set_ciphers("DEFAULT:@SECLEVEL=0")

    controller = Controller(KeepMessages(folder), hostname=host, port=port, tls_context=context,
                            require_starttls=True, authenticator=accept_any_login, auth_require_tls=True)
    controller.start()
    print(f"mail stand-in on {host}:{port}, keeping messages in {folder}", flush=True)
    threading.Event().wait()


if __name__ == "__main__":
    main()
