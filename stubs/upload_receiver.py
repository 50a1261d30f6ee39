#!/usr/bin/env python3
"""Stand-in for the web server that receives WebFileUploader's HTTP uploads.

Usage: upload_receiver.py PORT FOLDER
Listens on 127.0.0.1:PORT. A multipart/form-data POST to /upload has its file part saved
under the file's own name in FOLDER; the answer is 200 in plain text naming the file and the
bytes saved. A request with no file part gets 400, and one to another path, 404 (paths are
case-sensitive, as on most web servers).
"""
import os
import sys
from email.parser import BytesParser
from email.policy import HTTP
from http.server import BaseHTTPRequestHandler, HTTPServer


class UploadHandler(BaseHTTPRequestHandler):
    protocol_version = "HTTP/1.1"

    def do_POST(self):
        body = self.rfile.read(int(self.headers.get("Content-Length", 0)))
        if self.path != "/upload":
            return self.answer(404, "No such path: %s" % self.path)
        head = b"Content-Type: " + self.headers.get("Content-Type", "").encode("latin-1") + b"\r\n\r\n"
        message = BytesParser(policy=HTTP).parsebytes(head + body)
        for part in message.iter_parts() if message.is_multipart() else []:
            name = part.get_filename()
            if name:
                name = os.path.basename(name)
                data = part.get_payload(decode=True)
                with open(os.path.join(self.server.folder, name), "wb") as saved:
                    saved.write(data)
                return self.answer(200, "Saved %s (%d bytes)" % (name, len(data)))
        self.answer(400, "No file part in the request")

    def answer(self, status, text):
        data = text.encode("ascii", "replace")
        self.send_response(status)
        self.send_header("Content-Type", "text/plain")
        self.send_header("Content-Length", str(len(data)))
        self.send_header("Connection", "close")
        self.end_headers()
        self.wfile.write(data)
        self.close_connection = True


if __name__ == "__main__":
    server = HTTPServer(("127.0.0.1", int(sys.argv[1])), UploadHandler)
    server.folder = sys.argv[2]
    server.serve_forever()
