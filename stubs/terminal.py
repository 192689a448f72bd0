#!/usr/bin/env python3
"""Stand-in for the fingerprint/attendance terminal: a TCP server on 127.0.0.1 that answers each
"VERSION" line with the version given on its command line. Usage: terminal.py VERSION [PORT]"""
import socketserver, sys


class Terminal(socketserver.StreamRequestHandler):
    def handle(self):
        for line in self.rfile:
            if line.strip() == b"VERSION":
                self.wfile.write(sys.argv[1].encode() + b"\n")


socketserver.TCPServer.allow_reuse_address = True
with socketserver.ThreadingTCPServer(("127.0.0.1", int(sys.argv[2]) if len(sys.argv) > 2 else 4370), Terminal) as server:
    server.serve_forever()
