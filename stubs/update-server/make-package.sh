#!/usr/bin/env bash
# Stand-in for the product's update server: builds the files it serves from a folder of new
# program files: TALDEDOR.zip (the folder's contents but the *.ini settings), sha256.txt ("<hash>  TALDEDOR.zip", read by
# TALDEDORUpdater) and version.txt (one line, read by Form1's update check).
# Usage: make-package.sh <folder> <version> [out folder]   (default out folder: www/ beside this script)
set -e
src="${1:?folder}"; version="${2:?version}"
out="${3:-$(dirname "$0")/www}"
mkdir -p "$out"; out="$(cd "$out" && pwd)"
rm -f "$out/TALDEDOR.zip"
# The site's own settings (*.ini: Koneksi.ini, Perusahaan.ini, ...) stay out, so an update keeps them.
python3 - "$out/TALDEDOR.zip" "$src" <<'EOF'
import os, sys, zipfile
with zipfile.ZipFile(sys.argv[1], "w", zipfile.ZIP_DEFLATED) as z:
    for folder, _, files in os.walk(sys.argv[2]):
        for name in files:
            if not name.lower().endswith(".ini"):
                z.write(os.path.join(folder, name), os.path.relpath(os.path.join(folder, name), sys.argv[2]))
EOF
(cd "$out" && sha256sum TALDEDOR.zip > sha256.txt)
echo "$version" > "$out/version.txt"
