#!/usr/bin/env python3
# Stand-in for the vendor's update web server, reached by the updater (Impxupdater) through http_proxy, on 127.0.0.1.
"""Serves, to requests sent through it as an HTTP proxy (or straight to it):
  /                                   a small page, so the updater's connection check answers 200
  <any path>/<cliente>/files_in_dir.php  the files of FOLDER, one record each:
                                      "dd/MM/yyyy HH.mm|size|relative/path" then <br>, as Form1.vb parses them
  <any path>/<cliente>/<relative/path> that file of FOLDER
Anything else is 404. Dates are the files' own, told in UTC+1: Form1.vb:942 compares them with the
installed file's UTC time plus one hour.

  python3 update-server.py FOLDER [--port 8080] [--cliente Belrilin]
"""
import argparse
import datetime
import http.server
import os
import urllib.parse


def listing(folder):
    records = []
    for root, dirs, files in os.walk(folder):
        dirs.sort()
        for name in sorted(files):
            full = os.path.join(root, name)
            st = os.stat(full)
            when = datetime.datetime.fromtimestamp(st.st_mtime, datetime.timezone(datetime.timedelta(hours=1)))
            rel = os.path.relpath(full, folder).replace(os.sep, "/")
            records.append("%s|%d|%s<br>" % (when.strftime("%d/%m/%Y %H.%M"), st.st_size, rel))
    return "<html><body>" + "".join(records) + "</body></html>"


class Handler(http.server.BaseHTTPRequestHandler):
    def do_GET(self):
        path = urllib.parse.unquote(urllib.parse.urlsplit(self.path).path)
        parts = [p for p in path.split("/") if p]
        if not parts:
            return self.reply(200, b"<html><body>Update server</body></html>", "text/html")
        if self.server.cliente in parts:
            rel = parts[parts.index(self.server.cliente) + 1:]
            if rel == ["files_in_dir.php"]:
                return self.reply(200, listing(self.server.folder).encode("utf-8"), "text/html")
            full = os.path.realpath(os.path.join(self.server.folder, *rel)) if rel else ""
            if full.startswith(self.server.folder + os.sep) and os.path.isfile(full):
                with open(full, "rb") as f:
                    return self.reply(200, f.read(), "application/octet-stream")
        self.reply(404, b"<html><body>Not found</body></html>", "text/html")

    def reply(self, code, body, kind):
        self.send_response(code)
        self.send_header("Content-Type", kind)
        self.send_header("Content-Length", str(len(body)))
        self.end_headers()
        self.wfile.write(body)


def main():
    ap = argparse.ArgumentParser(description="Stand-in for the updater's web server.")
    ap.add_argument("folder", help="folder whose files are offered as the update")
    ap.add_argument("--port", type=int, default=8080)
    ap.add_argument("--cliente", default="Belrilin", help="customer folder name in the URL (Form1.vb:100-117)")
    args = ap.parse_args()
    server = http.server.ThreadingHTTPServer(("127.0.0.1", args.port), Handler)
    server.folder = os.path.realpath(args.folder)
    server.cliente = args.cliente
    print("update server on 127.0.0.1:%d, %s as %s" % (args.port, server.folder, args.cliente), flush=True)
    server.serve_forever()


if __name__ == "__main__":
    main()
