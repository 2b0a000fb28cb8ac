#!/usr/bin/env bash
# Stand-in for the maker's update server: copies the built program beside the update page
# ORCA_DrugInfo_Edit.html as ORCA_DrugInfo_Edit.exe, the name the version-up check downloads,
# and serves stubs/ on 127.0.0.1, port PORT (default 80), so the page is /update/<name>.html.
set -euo pipefail
cd "$(dirname "$0")"
cp ../../src/bin/Release/net48/ORCA_DrugInfo_Edit.exe ORCA_DrugInfo_Edit.exe
exec python3 -m http.server "${PORT:-80}" --bind 127.0.0.1 --directory ..
