#!/usr/bin/env python3
"""Stand-in for the program's licence (activation) server, served on this machine (127.0.0.1):
GET /activate answers every request with a refusal (HTTP 403), always.
The program reaches it through the ActivationUrlFormat setting in its App.config.
Usage: server.py [port]   (default 8765)"""
import http.server, sys

class Handler(http.server.BaseHTTPRequestHandler):
    def do_GET(self):
        if self.path.startswith("/activate"):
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
