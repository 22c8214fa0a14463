#!/usr/bin/env bash
# Stand-in for the product's update server: builds the files it serves from a folder of new
# program files: TALDEDOR.zip (the folder's contents), sha256.txt ("<hash>  TALDEDOR.zip", read by
# TALDEDORUpdater) and version.txt (one line, read by Form1's update check).
# Usage: make-package.sh <folder> <version> [out folder]   (default out folder: www/ beside this script)
set -e
src="${1:?folder}"; version="${2:?version}"
out="${3:-$(dirname "$0")/www}"
mkdir -p "$out"; out="$(cd "$out" && pwd)"
rm -f "$out/TALDEDOR.zip"
python3 -c 'import shutil, sys; shutil.make_archive(sys.argv[1], "zip", sys.argv[2])' "$out/TALDEDOR" "$src"
(cd "$out" && sha256sum TALDEDOR.zip > sha256.txt)
echo "$version" > "$out/version.txt"
