#!/usr/bin/env bash
# Stand-in for the vendor's version/revocation server and open-codes server, for local runs and tests.
# Usage (from anywhere, e.g. the repository root): bash stubs/run.sh [versionPort=8011] [codesPort=8180]
set -euo pipefail
here="$(cd "$(dirname "${BASH_SOURCE[0]}")" && pwd)"
exe="$here/bin/stubserver/stubserver.exe"
if [ ! -f "$exe" ] || [ -n "$(find "$here" -maxdepth 1 \( -name '*.vb' -o -name '*.vbproj' \) -newer "$exe")" ]; then
  mkdir -p "$here/bin"
  dotnet build "$here/stubserver.vbproj" -c Release -o "$here/bin/stubserver" -nologo >"$here/bin/build.log" 2>&1 \
    || { cat "$here/bin/build.log" >&2; exit 1; }
fi
exec mono "$exe" "$here" "${1:-8011}" "${2:-8180}"
