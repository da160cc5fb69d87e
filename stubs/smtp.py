#!/usr/bin/env python3
# Stands in for the mail server the shift closing (Cerrar) sends its report through: SMTP on
# 127.0.0.1 with STARTTLS and AUTH PLAIN/LOGIN, as SmtpClient with EnableSsl and credentials
# speaks it. It delivers nothing: each message it accepts is written, as received, to a file
# <n>.eml in the mail folder.
#
# Usage: smtp.py PORT CERT KEY MAILDIR USER PASSWORD
import base64
import os
import socketserver
import ssl
import sys

PORT, CERT, KEY, MAILDIR, USER, PASSWORD = sys.argv[1:7]
tls = ssl.SSLContext(ssl.PROTOCOL_TLS_SERVER)
tls.load_cert_chain(CERT, KEY)
# Mono's SmtpClient offers TLS 1.0 only (SslProtocols.Default), which OpenSSL refuses by default.
tls.minimum_version = ssl.TLSVersion.MINIMUM_SUPPORTED
tls.set_ciphers("DEFAULT:@SECLEVEL=0")
os.makedirs(MAILDIR, exist_ok=True)


class Session(socketserver.StreamRequestHandler):
    def reply(self, text):
        self.wfile.write(text.encode() + b"\r\n")
        self.wfile.flush()

    def line(self):
        data = self.rfile.readline()
        if not data:
            raise EOFError
        return data.decode("utf-8", "replace").rstrip("\r\n")

    def handle(self):
        secure = authed = False
        sender, rcpts = None, []
        self.reply("220 localhost ESMTP stand-in")
        try:
            while True:
                cmd = self.line()
                verb = cmd.split(" ", 1)[0].upper()
                arg = cmd[len(verb):].strip()
                if verb in ("EHLO", "HELO"):
                    self.reply("250-localhost\r\n" + ("250 AUTH PLAIN LOGIN" if secure else "250 STARTTLS"))
                elif verb == "STARTTLS" and not secure:
                    self.reply("220 Ready to start TLS")
                    self.connection = tls.wrap_socket(self.connection, server_side=True)
                    self.rfile = self.connection.makefile("rb")
                    self.wfile = self.connection.makefile("wb")
                    secure = True
                elif verb == "AUTH" and secure:
                    mech, _, rest = arg.partition(" ")
                    if mech.upper() == "PLAIN":
                        parts = base64.b64decode(rest or self.ask("")).split(b"\0")
                        user, pwd = parts[-2].decode(), parts[-1].decode()
                    else:
                        user = base64.b64decode(rest or self.ask("VXNlcm5hbWU6")).decode()
                        pwd = base64.b64decode(self.ask("UGFzc3dvcmQ6")).decode()
                    authed = (user, pwd) == (USER, PASSWORD)
                    self.reply("235 Authenticated" if authed else "535 Authentication failed")
                elif verb == "MAIL" and authed:
                    sender, rcpts = arg, []
                    self.reply("250 OK")
                elif verb == "RCPT" and sender:
                    rcpts.append(arg)
                    self.reply("250 OK")
                elif verb == "DATA" and rcpts:
                    self.reply("354 End data with <CR><LF>.<CR><LF>")
                    body = []
                    while (text := self.line()) != ".":
                        body.append(text[1:] if text.startswith(".") else text)
                    self.save(sender, rcpts, body)
                    sender, rcpts = None, []
                    self.reply("250 OK queued")
                elif verb in ("RSET", "NOOP"):
                    self.reply("250 OK")
                elif verb == "QUIT":
                    self.reply("221 Bye")
                    return
                else:
                    self.reply("530 Must issue STARTTLS and AUTH first" if not authed else "502 Not implemented")
        except (EOFError, ConnectionError, ssl.SSLError):
            return

    def ask(self, prompt):
        self.reply("334 " + prompt)
        return self.line()

    def save(self, sender, rcpts, body):
        n = len(os.listdir(MAILDIR)) + 1
        with open(os.path.join(MAILDIR, "%d.eml" % n), "w", encoding="utf-8") as f:
            f.write("X-Envelope-From: %s\nX-Envelope-To: %s\n" % (sender, ", ".join(rcpts)))
            f.write("\n".join(body) + "\n")


class Server(socketserver.ThreadingTCPServer):
    allow_reuse_address = True
    daemon_threads = True


Server(("127.0.0.1", int(PORT)), Session).serve_forever()
