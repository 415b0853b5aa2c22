#!/usr/bin/env python3
"""Stand-in for the program's two outside servers, served on this machine (127.0.0.1):
- the news server that UpdateChecker reads its notices from: GET /news answers with news.xml beside this file;
- the licence (activation) server: GET /activate answers every request with a refusal (HTTP 403), always.
The program reaches them through the NewsUrl and ActivationUrlFormat settings in its App.config.
Usage: server.py [port]   (default 8765)"""
import http.server, os, sys

HERE = os.path.dirname(os.path.abspath(__file__))

class Handler(http.server.BaseHTTPRequestHandler):
    def do_GET(self):
        if self.path.startswith("/news"):
            with open(os.path.join(HERE, "news.xml"), "rb") as f:
                body, status = f.read(), 200
        elif self.path.startswith("/activate"):
            body, status = b"refused", 403
        else:
            body, status = b"not found", 404
        self.send_response(status)
        self.send_header("Content-Length", str(len(body)))
        self.end_headers()
        self.wfile.write(body)

    def log_message(self, *args):
        pass

if __name__ == "__main__":
    port = int(sys.argv[1]) if len(sys.argv) > 1 else 8765
    http.server.ThreadingHTTPServer(("127.0.0.1", port), Handler).serve_forever()
