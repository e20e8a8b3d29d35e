#!/usr/bin/env python3
"""Stand-in for the suite's update web site, which can't be had here.
Serves the files of stubs/update-site/ (version lists, manuals, a homepage) and the setup stand-in
bin/ofb-setup.exe on 127.0.0.1 (port: first argument, default 8765). lng/Downloadpage.txt points the
start centre at it. It also answers proxy-style requests ("GET http://host/path"), so with
http_proxy=http://127.0.0.1:8765 the start centre's connection test to www.google.com reaches it."""
import http.server, os, sys, urllib.parse

HERE = os.path.dirname(os.path.abspath(__file__))
SITE = os.path.join(HERE, "update-site")
SETUP = os.path.join(HERE, "..", "bin", "ofb-setup.exe")


class Handler(http.server.BaseHTTPRequestHandler):
    def do_GET(self):
        name = os.path.basename(urllib.parse.unquote(urllib.parse.urlsplit(self.path).path))
        if name == "":
            name = "index.html"
        file = SETUP if name == "ofb-setup.exe" else os.path.join(SITE, name)
        if not os.path.isfile(file):
            self.send_error(404)
            return
        body = open(file, "rb").read()
        self.send_response(200)
        self.send_header("Content-Length", str(len(body)))
        self.end_headers()
        self.wfile.write(body)


port = int(sys.argv[1]) if len(sys.argv) > 1 else 8765
http.server.ThreadingHTTPServer(("127.0.0.1", port), Handler).serve_forever()
