#!/bin/sh
# Stand-in for the DLC list server: serves this folder (dlc.txt) over HTTP on 127.0.0.1 through
# python3's own server. Usage: stubs/dlc-server/serve.sh PORT
cd "$(dirname "$0")" && exec python3 -m http.server "${1:?usage: serve.sh PORT}" --bind 127.0.0.1
