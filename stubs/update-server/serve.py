# Stand-in for the program's update server (www.update-server.example): serves update.txt,
# versions.txt and a placeholder AlvemexSetup.exe from files under <folder>/wy/. The program reaches
# it through http_proxy=http://127.0.0.1:<port>, which Mono's WebClient honours, so requests come in
# proxy form (http://host/path) and only their path is used.
# usage: python3 serve.py <port> [folder]
import functools, http.server, os, sys, urllib.parse


class Handler(http.server.SimpleHTTPRequestHandler):
    def translate_path(self, path):
        return super().translate_path(urllib.parse.urlsplit(path).path)


port = int(sys.argv[1])
folder = sys.argv[2] if len(sys.argv) > 2 else os.path.dirname(os.path.abspath(__file__))
http.server.ThreadingHTTPServer(("127.0.0.1", port), functools.partial(Handler, directory=folder)).serve_forever()
