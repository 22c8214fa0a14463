#!/usr/bin/env bash
# Stand-in for the product's update server: serves a folder of real files (version.txt,
# TALDEDOR.zip, sha256.txt, made by make-package.sh) on 127.0.0.1 only.
# Usage: serve.sh [port] [folder]   (defaults: 8765, www/ beside this script)
port="${1:-8765}"
dir="${2:-$(dirname "$0")/www}"
mkdir -p "$dir"
exec python3 -m http.server "$port" --bind 127.0.0.1 --directory "$dir"
