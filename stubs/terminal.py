#!/usr/bin/env python3
"""Stand-in for the fingerprint/attendance terminal: a TCP server on 127.0.0.1 that answers each
"VERSION" line with the version given on its command line, and each "OPTION name" line with the
value given as name=value, or an empty line. Usage: terminal.py VERSION [PORT [NAME=VALUE ...]]"""
import socketserver, sys


class Terminal(socketserver.StreamRequestHandler):
    def handle(self):
        for line in self.rfile:
            if line.strip() == b"VERSION":
                self.wfile.write(sys.argv[1].encode() + b"\n")
            elif line.startswith(b"OPTION "):
                self.wfile.write(options.get(line[7:].strip().decode(), "").encode() + b"\n")


options = dict(arg.split("=", 1) for arg in sys.argv[3:])


socketserver.TCPServer.allow_reuse_address = True
with socketserver.ThreadingTCPServer(("127.0.0.1", int(sys.argv[2]) if len(sys.argv) > 2 else 4370), Terminal) as server:
    server.serve_forever()
