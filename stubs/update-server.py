#!/usr/bin/env python3
"""Stand-in for KBoost's update and notice server, updates.example.

Serves the files of a folder by the path of the requested URL, also when it is asked as an
HTTP proxy ("GET http://updates.example/Apps/KBoost/version_new.txt"), so that
http_proxy=http://127.0.0.1:PORT points the program here with its URLs unchanged.
Usage: update-server.py [FOLDER] [PORT]   (defaults: /tmp/kboost-server 8099)
"""
import functools
import http.server
import os
import sys
import urllib.parse


class Handler(http.server.SimpleHTTPRequestHandler):
    def translate_path(self, path):
        return super().translate_path(urllib.parse.urlsplit(path).path)


folder = sys.argv[1] if len(sys.argv) > 1 else "/tmp/kboost-server"
port = int(sys.argv[2]) if len(sys.argv) > 2 else 8099
os.makedirs(folder, exist_ok=True)
http.server.ThreadingHTTPServer(("127.0.0.1", port), functools.partial(Handler, directory=folder)).serve_forever()
