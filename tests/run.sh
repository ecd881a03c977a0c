#!/usr/bin/env bash
# The README's test command: builds the solution, runs the xunit tests under Mono (with Xvfb for
# the screens) and ends with the line "N passed, N failed". The tests start the SQL Server
# stand-in themselves; MariaDB is started here.
set -u
cd "$(dirname "$0")/.."
export MONO_IOMAP=all LANG=pt_BR.UTF-8
dotnet build FolhaPagamento.sln -nologo -v q -clp:ErrorsOnly || { echo "0 passed, 1 failed"; exit 1; }
[ -f 001_Business/sql/mariadb.sh ] && bash 001_Business/sql/mariadb.sh start
runner="${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net472/xunit.console.exe"
log=$(mktemp)
xvfb-run -a -s "-screen 0 1600x1200x24" mono "$runner" tests/Folha.Tests/bin/Debug/Folha.Tests.dll \
    -noshadow -parallel none -noappdomain "$@" 2>&1 | tee "$log"
line=$(grep -E 'Total: [0-9]+' "$log" | tail -1)
total=$(sed -E 's/.*Total: ([0-9]+).*/\1/' <<<"$line"); errors=$(sed -E 's/.*Errors: ([0-9]+).*/\1/' <<<"$line")
failed=$(sed -E 's/.*Failed: ([0-9]+).*/\1/' <<<"$line"); skipped=$(sed -E 's/.*Skipped: ([0-9]+).*/\1/' <<<"$line")
[ -z "$line" ] && { total=0; errors=1; failed=0; skipped=0; }
failed=$((failed + errors))
echo "$((total - failed - skipped)) passed, $failed failed"
[ "$failed" -eq 0 ] && [ "$total" -gt 0 ]
