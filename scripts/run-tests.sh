#!/usr/bin/env bash
# Builds every project and runs all tests under Mono, against a fresh database and an X display.
# Prints "N passed, N failed" and exits non-zero when a test fails.
set -uo pipefail
source "$(dirname "$0")/env.sh"
cd "$root"
bash TALDEDOR/database/setup-db.sh --reset || exit 1
start_display
dotnet build TALDEDOR.sln -nologo -v q || exit 1
runner="$(ls -d "${NUGET_PACKAGES:-$HOME/.nuget/packages}"/nunit.consolerunner/3.16.3/tools/nunit3-console.exe)"
passed=0; failed=0
for dll in tests/CsTests/bin/Debug/net48/CsTests.dll tests/VbTests/bin/Debug/net48/VbTests.dll; do
  [ -f "$dll" ] || continue
  out="$(dirname "$dll")/TestResult.xml"
  rm -f "$out"
  timeout 1800 mono "$runner" "$dll" --noheader --result="$out" --inprocess --workers=1
  if [ -f "$out" ]; then
    read -r p f < <(python3 -c 'import sys, xml.etree.ElementTree as E; r = E.parse(sys.argv[1]).getroot(); print(r.get("passed", 0), r.get("failed", 0))' "$out")
  else
    p=0; f=1; echo "no test results from $dll"
  fi
  passed=$((passed + p)); failed=$((failed + f))
done
echo "$passed passed, $failed failed"
[ "$failed" -eq 0 ] && [ "$passed" -gt 0 ]
