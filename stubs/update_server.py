#!/usr/bin/env python3
"""Stand-in for the program's update and news web server: an HTTP server on
127.0.0.1 serving /apps/pc_shutdown/version.log (the version given by
--version) and /apps/pc_shutdown/news/index.htm (a small local news page)."""
import argparse
from http.server import BaseHTTPRequestHandler, HTTPServer


def main():
    ap = argparse.ArgumentParser()
    ap.add_argument("--host", default="127.0.0.1")
    ap.add_argument("--port", type=int, default=8080)
    ap.add_argument("--version", default="9.9.9.9")
    ap.add_argument("--title", default="dnsoftnews", help="title of the news page")
    a = ap.parse_args()
    pages = {
        "/apps/pc_shutdown/version.log": ("text/plain", a.version),
        "/apps/pc_shutdown/news/index.htm": (
            "text/html",
            "<html><head><title>%s</title></head><body>"
            "<p>News from the local stand-in server.</p></body></html>\n" % a.title),
    }

    class Handler(BaseHTTPRequestHandler):
        def do_GET(self):
            kind, body = pages.get(self.path.split("?")[0], (None, None))
            if body is None:
                self.send_error(404)
                return
            data = body.encode("ascii")
            self.send_response(200)
            self.send_header("Content-Type", kind)
            self.send_header("Content-Length", str(len(data)))
            self.end_headers()
            self.wfile.write(data)

    HTTPServer((a.host, a.port), Handler).serve_forever()


if __name__ == "__main__":
    main()
