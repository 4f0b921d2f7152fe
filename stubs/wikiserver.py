# Stand-in for the wiki server that WikiBrowser starts (the real one can't be had here):
# serves the wiki pages in pages/ beside it over HTTP, at hostname and port of wikiserverconfig.py.
import functools
import http.server
import os

from wikiserverconfig import hostname, port

pages = os.path.join(os.path.dirname(os.path.abspath(__file__)), 'pages')
handler = functools.partial(http.server.SimpleHTTPRequestHandler, directory=pages)
http.server.HTTPServer((hostname, port), handler).serve_forever()
