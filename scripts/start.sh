#!/usr/bin/env bash
# Starts TALDEDOR: MariaDB with the shipped schema (loaded when missing), the build, and the program under
# the current X display or a fresh Xvfb. Koneksi.ini beside the program points it at 127.0.0.1.
set -euo pipefail
source "$(dirname "$0")/env.sh"
cd "$root"
bash TALDEDOR/database/setup-db.sh
start_display
dotnet build TALDEDOR/src/App.vbproj -nologo -v q
cd TALDEDOR/src/bin/Debug/net48
exec mono TALDEDOR.exe "$@"
