#!/usr/bin/env python3
# Stand-in for the PROFILE PLM web API server that part 003's Vertrieb mail automation downloads drawing PDFs from.
# Listens on 127.0.0.1 only. Answers from a folder:
#   <root>/users.txt                      lines "user:password" that may log in
#   <root>/<DocumentType>/<MNR>.pdf       the documents (e.g. Neutraldokument_pdf/123456.pdf)
# Endpoints under /<website>/: POST login (form user, password) -> session token; POST logout;
# GET documents/<DocumentType>/<MNR> with "Authorization: Bearer <token>" -> the file, 404 when there is none.
# Usage: python3 server.py --port 8091 --root DIR
import argparse, os, secrets, urllib.parse
from http.server import BaseHTTPRequestHandler, ThreadingHTTPServer

sessions = set()


class Handler(BaseHTTPRequestHandler):
    def reply(self, code, body=b"", ctype="text/plain"):
        self.send_response(code)
        self.send_header("Content-Type", ctype)
        self.send_header("Content-Length", str(len(body)))
        self.end_headers()
        self.wfile.write(body)

    def parts(self):
        return [urllib.parse.unquote(p) for p in urllib.parse.urlparse(self.path).path.strip("/").split("/")][1:]

    def authorized(self):
        auth = self.headers.get("Authorization", "")
        return auth.startswith("Bearer ") and auth[7:] in sessions

    def do_POST(self):
        parts = self.parts()
        form = urllib.parse.parse_qs(self.rfile.read(int(self.headers.get("Content-Length", 0))).decode())
        if parts == ["login"]:
            users = os.path.join(self.server.root, "users.txt")
            pair = form.get("user", [""])[0] + ":" + form.get("password", [""])[0]
            if os.path.exists(users) and pair in open(users, encoding="utf-8").read().splitlines():
                token = secrets.token_hex(16)
                sessions.add(token)
                return self.reply(200, token.encode())
            return self.reply(401)
        if parts == ["logout"] and self.authorized():
            sessions.discard(self.headers["Authorization"][7:])
            return self.reply(200)
        self.reply(401 if parts == ["logout"] else 404)

    def do_GET(self):
        parts = self.parts()
        if len(parts) != 3 or parts[0] != "documents":
            return self.reply(404)
        if not self.authorized():
            return self.reply(401)
        path = os.path.join(self.server.root, os.path.basename(parts[1]), os.path.basename(parts[2]) + ".pdf")
        if not os.path.isfile(path):
            return self.reply(404)
        with open(path, "rb") as f:
            self.reply(200, f.read(), "application/pdf")


if __name__ == "__main__":
    ap = argparse.ArgumentParser()
    ap.add_argument("--port", type=int, default=8091)
    ap.add_argument("--root", required=True)
    args = ap.parse_args()
    server = ThreadingHTTPServer(("127.0.0.1", args.port), Handler)
    server.root = args.root
    server.serve_forever()
