#!/usr/bin/env python3
"""Stand-in server of the installation: it answers, through http_proxy, for the hosts that the
programs name and that can't be had here. It serves only what it is given on its command line.

  support.updates.example/upd/welvifen    the text of UPDATES/version (read on each request)
  support.updates.example/upd/welvifen/F  the file F (update.zip, activex.zip) of UPDATES

Start: python3 stubs/server.py --port 8931 --updates DIR, then http_proxy=http://127.0.0.1:8931

Stabu (the video server that the CTDx9 stand-in control of stubs/ctdx9 connects to), with
--stabu-port P --stabu-user U --stabu-password W: listens on TCP 127.0.0.1:P. A client's first
line is "LOGIN <id> <password> <channel>"; the answer is OK when id and password are U and W,
else REFUSED and the connection is closed. Every line received is printed as "stabu <line>".
kill -USR1 <pid of this server> drops all open stabu connections (prints "stabu drop N").
"""
import argparse
import http.server
import os
import signal
import socket
import socketserver
import sys
import threading
import urllib.parse

ARGS = None


def log(*words):
    print(*words, flush=True)


class Handler(http.server.BaseHTTPRequestHandler):
    def log_message(self, fmt, *args):
        log("http", self.command, self.path)

    def reply(self, code, body=b"", kind="text/plain"):
        self.send_response(code)
        self.send_header("Content-Type", kind)
        self.send_header("Content-Length", str(len(body)))
        self.end_headers()
        if self.command != "HEAD":
            self.wfile.write(body)

    def file(self, path):
        if path and os.path.isfile(path):
            with open(path, "rb") as f:
                return self.reply(200, f.read(), "application/octet-stream")
        self.reply(404, b"not found")

    def do_GET(self):
        url = urllib.parse.urlsplit(self.path)
        host = (url.hostname or self.headers.get("Host", "").split(":")[0]).lower()
        parts = [urllib.parse.unquote(p) for p in url.path.split("/") if p]
        if host == "support.updates.example" and parts[:2] == ["upd", "welvifen"] and ARGS.updates:
            if len(parts) == 2:
                return self.file(os.path.join(ARGS.updates, "version"))
            if len(parts) == 3 and parts[2] in ("update.zip", "activex.zip"):
                return self.file(os.path.join(ARGS.updates, parts[2]))
        self.reply(404, b"not found")

    do_HEAD = do_GET


STABU_OPEN = set()
STABU_LOCK = threading.Lock()


class StabuServer(socketserver.ThreadingTCPServer):
    allow_reuse_address = True
    daemon_threads = True


class StabuHandler(socketserver.StreamRequestHandler):
    def handle(self):
        with STABU_LOCK:
            STABU_OPEN.add(self.request)
        try:
            first = True
            for raw in self.rfile:
                line = raw.decode("utf-8", "replace").rstrip("\r\n")
                log("stabu", line)
                if first:
                    first = False
                    words = line.split(" ")
                    if words[:3] != ["LOGIN", ARGS.stabu_user, ARGS.stabu_password]:
                        self.wfile.write(b"REFUSED\n")
                        return
                    self.wfile.write(b"OK\n")
        except OSError:
            pass
        finally:
            with STABU_LOCK:
                STABU_OPEN.discard(self.request)


def stabu_drop(signum, frame):
    with STABU_LOCK:
        conns = list(STABU_OPEN)
    for conn in conns:
        try:
            conn.shutdown(socket.SHUT_RDWR)
        except OSError:
            pass
    log("stabu drop", len(conns))


def main():
    global ARGS
    p = argparse.ArgumentParser(description=__doc__.splitlines()[0])
    p.add_argument("--port", type=int, default=8931, help="http port, the target of http_proxy")
    p.add_argument("--updates", help="folder holding version, update.zip and activex.zip")
    p.add_argument("--stabu-port", type=int, help="tcp port of the stand-in stabu")
    p.add_argument("--stabu-user", default="", help="identifier the stabu accepts")
    p.add_argument("--stabu-password", default="", help="password the stabu accepts")
    ARGS = p.parse_args()
    if ARGS.stabu_port:
        stabu = StabuServer(("127.0.0.1", ARGS.stabu_port), StabuHandler)
        threading.Thread(target=stabu.serve_forever, daemon=True).start()
        signal.signal(signal.SIGUSR1, stabu_drop)
        log("listening stabu", ARGS.stabu_port)
    server = http.server.ThreadingHTTPServer(("127.0.0.1", ARGS.port), Handler)
    log("listening http", ARGS.port)
    server.serve_forever()


if __name__ == "__main__":
    sys.exit(main())
