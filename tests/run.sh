#!/usr/bin/env bash
# Builds the program and its tests, starts the database stand-in, and runs the tests under Mono
# inside a virtual display.
set -euo pipefail
top=$(cd "$(dirname "$0")/.." && pwd)
bash "$top/stubs/db.sh"
# The tests add rows of their own and change system_version; put the three databases back at the end.
sock="-S ${TALTALIA_DB_DIR:-$top/.db}/mysqld.sock -uroot"
saved=$(mktemp)
mariadb-dump --no-defaults $sock --databases dbo acc somo > "$saved"
trap 'mariadb --no-defaults $sock < "$saved"; rm -f "$saved"' EXIT
dotnet build "$top/tests/Taltalia.Tests/Taltalia.Tests.vbproj" -nologo -v q
runner=$(dotnet nuget locals global-packages -l | sed 's/^global-packages: //')/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe
cd "$top/tests/Taltalia.Tests/bin/Debug/net48"
run() { xvfb-run -a -s "-screen 0 1600x1000x24" mono "$runner" Taltalia.Tests.dll -parallel none 2>&1 | tee /tmp/taltalia-tests.log; }
# The first Mono run on a new machine has been seen to fail to open the display once.
run || { grep -q "Could not open display" /tmp/taltalia-tests.log && run; }
