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

Stabu's web port, with --stabu-recordings DIR (a folder of recordings NAME.csm), for any host
and port (through http_proxy):
  cgi-bin/admin_search_view.cgi?key_yesr=YYYY&key_mon=MM&key_day=DD&...  a page listing the
      recordings whose NAME holds YYYYMMDD, each as ../admin/rec_file/NAME.csm'><img src=...
  admin/rec_file/NAME.csm                                                 the file NAME.csm

Stabu's admin pages, with --stabu-port P, on its web port W (8 and the fourth digit of P: 19111
gives 81), for any host through http_proxy, and on 127.0.0.1:W itself (Mono does not send
loopback addresses through http_proxy; a port below 1024 needs root):
  admin/peopleguest.lst        the stabu's guest list "U:W" (Welvifen's stabu light turns green
                               when it holds the .in4's password)
  cgi-bin/admin_reboot.cgi     with HTTP Basic U:W prints "stabu reboot" and answers OK, else 401

Conf server, with --confs DIR (a folder LOGIN-PASS per account, holding its .in4 files):
  confs.example/list.php?loginpass=LOGIN-PASS  the account's .in4 names, each followed by ';'
                                               (an empty answer for an unknown account)
  confs.example/LOGIN-PASS/welvifen/NAME       the file NAME of that account

Vendor's site, with --vendor-version TEXT:
  support.vendor.example/upd/welvifen    TEXT (the version the vendor offers)
"""
import argparse
import base64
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
        if ARGS.stabu_recordings and stabu_web(self, parts, url.query):
            return
        if host == "confs.example" and ARGS.confs:
            return confs(self, parts, url.query)
        if host == "support.vendor.example" and parts == ["upd", "welvifen"] and ARGS.vendor_version is not None:
            return self.reply(200, ARGS.vendor_version.encode("utf-8"))
        port = url.port or (80 if url.scheme else self.server.server_address[1])
        if ARGS.stabu_port and port == stabu_web_port() and stabu_admin(self, parts):
            return
        self.reply(404, b"not found")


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


def stabu_web(handler, parts, query):
    """The stabu's web port: a day's list of recordings, and a recording."""
    if parts == ["cgi-bin", "admin_search_view.cgi"]:
        q = urllib.parse.parse_qs(query)
        day = "".join(q.get(k, [""])[0] for k in ("key_yesr", "key_mon", "key_day"))
        names = sorted(n[:-4] for n in os.listdir(ARGS.stabu_recordings) if n.endswith(".csm") and day in n)
        page = "<html><body>\n" + "".join(
            "<a href='../admin/rec_file/%s.csm'><img src='../img/rec.gif'></a>\n" % n for n in names) + "</body></html>\n"
        handler.reply(200, page.encode("utf-8"), "text/html")
        return True
    if len(parts) == 3 and parts[:2] == ["admin", "rec_file"] and parts[2].endswith(".csm"):
        handler.file(os.path.join(ARGS.stabu_recordings, os.path.basename(parts[2])))
        return True
    return False


def stabu_web_port():
    return int("8" + str(ARGS.stabu_port)[3])


def stabu_admin(handler, parts):
    """The stabu's admin pages: the guest list and the restart."""
    if parts == ["admin", "peopleguest.lst"]:
        handler.reply(200, ("%s:%s\n" % (ARGS.stabu_user, ARGS.stabu_password)).encode("utf-8"))
        return True
    if parts == ["cgi-bin", "admin_reboot.cgi"]:
        user = base64.b64encode(("%s:%s" % (ARGS.stabu_user, ARGS.stabu_password)).encode("utf-8")).decode()
        if handler.headers.get("Authorization") != "Basic " + user:
            handler.send_response(401)
            handler.send_header("WWW-Authenticate", 'Basic realm="stabu"')
            handler.send_header("Content-Length", "0")
            handler.end_headers()
            return True
        log("stabu reboot")
        handler.reply(200, b"OK")
        return True
    return False


def confs(handler, parts, query):
    """The conf server: an account's list of identifiers, and each of them."""
    def account(name):
        folder = os.path.join(ARGS.confs, os.path.basename(name))
        return folder if os.path.basename(name) not in ("", ".", "..") and os.path.isdir(folder) else None
    if parts == ["list.php"]:
        folder = account(urllib.parse.parse_qs(query).get("loginpass", [""])[0])
        names = sorted(n for n in os.listdir(folder) if n.endswith(".in4")) if folder else []
        return handler.reply(200, "".join(n + ";" for n in names).encode("utf-8"))
    if len(parts) == 3 and parts[1] == "welvifen" and account(parts[0]):
        return handler.file(os.path.join(account(parts[0]), os.path.basename(parts[2])))
    handler.reply(404, b"not found")


def main():
    global ARGS
    p = argparse.ArgumentParser(description=__doc__.splitlines()[0])
    p.add_argument("--port", type=int, default=8931, help="http port, the target of http_proxy")
    p.add_argument("--updates", help="folder holding version, update.zip and activex.zip")
    p.add_argument("--stabu-port", type=int, help="tcp port of the stand-in stabu")
    p.add_argument("--stabu-user", default="", help="identifier the stabu accepts")
    p.add_argument("--stabu-password", default="", help="password the stabu accepts")
    p.add_argument("--stabu-recordings", help="folder of the recordings (NAME.csm) of the stabu's web port")
    p.add_argument("--confs", help="folder of the conf server's accounts (LOGIN-PASS/NAME.in4)")
    p.add_argument("--vendor-version", help="version text of support.vendor.example/upd/welvifen")
    ARGS = p.parse_args()
    if ARGS.stabu_port:
        stabu = StabuServer(("127.0.0.1", ARGS.stabu_port), StabuHandler)
        threading.Thread(target=stabu.serve_forever, daemon=True).start()
        signal.signal(signal.SIGUSR1, stabu_drop)
        log("listening stabu", ARGS.stabu_port)
        try:
            web = http.server.ThreadingHTTPServer(("127.0.0.1", stabu_web_port()), Handler)
            threading.Thread(target=web.serve_forever, daemon=True).start()
            log("listening stabu web", stabu_web_port())
        except OSError as e:
            log("stabu web", stabu_web_port(), e)
    server = http.server.ThreadingHTTPServer(("127.0.0.1", ARGS.port), Handler)
    log("listening http", ARGS.port)
    server.serve_forever()


if __name__ == "__main__":
    sys.exit(main())
