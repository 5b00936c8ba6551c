#!/usr/bin/env python3
"""Stand-in for the firmware server (a GitHub-style repository API) that GitHubAPI.vb queries.

Serves a folder of firmware files (one folder per model holding <Model>_App_v<x.y.z>[b].cfx files and .txt notes):
  GET git/trees/<branch>[?recursive=1]  -> {"tree": [{"path", "type": "tree"|"blob", "size"}, ...]}
  GET contents/<path>                   -> [{"name", "path", "size", "encoding": "base64", "content"}]
The branch and ref are ignored: the folder is the only one. With --limit N only the first N queries are answered;
later ones are refused with 403 Forbidden, as a server does once the hourly query quota is spent.
Usage: python3 stubs/firmware_server.py FOLDER [--port 8417] [--limit N]   (port 0: any free port)
"""
import argparse, base64, json, os, sys
from http.server import BaseHTTPRequestHandler, ThreadingHTTPServer
from urllib.parse import unquote, urlsplit, parse_qs

args = argparse.ArgumentParser()
args.add_argument("folder")
args.add_argument("--port", type=int, default=8417)
args.add_argument("--limit", type=int, default=-1)
args = args.parse_args()
root = os.path.abspath(args.folder)
queries = 0


def listing(recursive, rel=""):
    entries = []
    for name in sorted(os.listdir(os.path.join(root, rel))):
        path = rel + name
        full = os.path.join(root, path)
        if os.path.isdir(full):
            entries.append({"path": path, "type": "tree", "size": 0})
            if recursive:
                entries += listing(True, path + "/")
        else:
            entries.append({"path": path, "type": "blob", "size": os.path.getsize(full)})
    return entries


class Handler(BaseHTTPRequestHandler):
    def do_GET(self):
        global queries
        queries += 1
        url = urlsplit(self.path)
        path = unquote(url.path).lstrip("/")
        if 0 <= args.limit < queries:
            return self.reply(403, {"message": "query limit exceeded"})
        if path.startswith("git/trees/"):
            recursive = parse_qs(url.query).get("recursive", ["0"])[0] not in ("0", "")
            return self.reply(200, {"tree": listing(recursive), "truncated": False})
        if path.startswith("contents/"):
            rel = path[len("contents/"):]
            full = os.path.abspath(os.path.join(root, rel))
            if full.startswith(root + os.sep) and os.path.isfile(full):
                with open(full, "rb") as f:
                    data = f.read()
                return self.reply(200, [{"name": os.path.basename(full), "path": rel, "size": len(data),
                                         "encoding": "base64", "content": base64.b64encode(data).decode()}])
        self.reply(404, {"message": "Not Found"})

    def reply(self, status, body):
        data = json.dumps(body).encode()
        self.send_response(status)
        self.send_header("Content-Type", "application/json")
        self.send_header("Content-Length", str(len(data)))
        self.end_headers()
        self.wfile.write(data)


server = ThreadingHTTPServer(("127.0.0.1", args.port), Handler)
print("serving %s on http://127.0.0.1:%d/" % (root, server.server_address[1]), flush=True)
server.serve_forever()
