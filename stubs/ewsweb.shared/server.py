#!/usr/bin/env python3
# Stand-in for the online catalogue web API that part 003's Vertrieb mail automation asks whether a tool is online.
# Listens on 127.0.0.1 only. Answers from <root>/tools.json, an object {"<MNR>": "<catalogue page URL>", ...};
# a "{language}" in a URL is replaced by the language asked for.
# GET /api/tools/search?mnr=..&language=.. -> {"found": true|false, "url": "..."}
# Usage: python3 server.py --port 8092 --root DIR
import argparse, json, os, urllib.parse
from http.server import BaseHTTPRequestHandler, ThreadingHTTPServer


class Handler(BaseHTTPRequestHandler):
    def do_GET(self):
        url = urllib.parse.urlparse(self.path)
        if url.path.rstrip("/").split("/")[-3:] != ["api", "tools", "search"]:
            self.send_response(404)
            self.end_headers()
            return
        q = urllib.parse.parse_qs(url.query)
        with open(os.path.join(self.server.root, "tools.json"), encoding="utf-8") as f:
            tools = json.load(f)
        mnr, language = q.get("mnr", [""])[0], q.get("language", [""])[0]
        page = tools.get(mnr)
        body = json.dumps({"found": page is not None, "url": (page or "").replace("{language}", urllib.parse.quote(language))}).encode()
        self.send_response(200)
        self.send_header("Content-Type", "application/json")
        self.send_header("Content-Length", str(len(body)))
        self.end_headers()
        self.wfile.write(body)


if __name__ == "__main__":
    ap = argparse.ArgumentParser()
    ap.add_argument("--port", type=int, default=8092)
    ap.add_argument("--root", required=True)
    args = ap.parse_args()
    server = ThreadingHTTPServer(("127.0.0.1", args.port), Handler)
    server.root = args.root
    server.serve_forever()
