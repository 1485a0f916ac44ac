#!/usr/bin/env python3
"""Stand-in for the SMTP server that FrmMailSend (ファイル > 予想結果をメール送信) mails through.

Built on aiosmtpd (Debian's python3-aiosmtpd). It listens on this machine only, offers AUTH LOGIN
and PLAIN without TLS, takes mail only after a login with the account and password it is started
with (started without them, it takes mail with no login), and appends each message it accepts
(sender, recipients, subject, body) to the outbox file.
Usage: python3 smtp_server.py --port 2525 [--account ACCOUNT --password PASSWORD] --outbox FILE
"""
import argparse
import email
import email.policy
import logging
import threading
import warnings

from aiosmtpd.controller import Controller
from aiosmtpd.smtp import AuthResult, LoginPassword


class Outbox:
    def __init__(self, path):
        self.path = path

    async def handle_DATA(self, server, session, envelope):
        message = email.message_from_bytes(envelope.content, policy=email.policy.default)
        body = message.get_body(("plain",)) or message
        with open(self.path, "a", encoding="utf-8") as outbox:
            outbox.write(f"From: {envelope.mail_from}\nTo: {', '.join(envelope.rcpt_tos)}\n"
                         f"Subject: {message['Subject']}\n\n{body.get_content().rstrip()}\n.\n")
        return "250 OK"


def main():
    parser = argparse.ArgumentParser(description=__doc__.splitlines()[0])
    parser.add_argument("--port", type=int, default=2525)
    parser.add_argument("--account")
    parser.add_argument("--password")
    parser.add_argument("--outbox", required=True)
    args = parser.parse_args()
    warnings.simplefilter("ignore")  # AUTH without TLS is what a stand-in on this machine wants
    logging.getLogger("mail.log").setLevel(logging.ERROR)

    def authenticate(server, session, envelope, mechanism, auth_data):
        ok = (isinstance(auth_data, LoginPassword) and auth_data.login.decode() == args.account
              and auth_data.password.decode() == args.password)
        return AuthResult(success=ok, handled=False)  # handled=False: aiosmtpd sends the 535 reply

    controller = Controller(Outbox(args.outbox), hostname="127.0.0.1", port=args.port,
                            authenticator=authenticate, auth_required=args.account is not None, auth_require_tls=False)
    controller.start()
    print(f"SMTP stand-in on 127.0.0.1:{args.port}, writing to {args.outbox}", flush=True)
    threading.Event().wait()


if __name__ == "__main__":
    main()
