#!/usr/bin/env bash
# The README's test command: builds the solution, runs the xunit tests under Mono (with Xvfb for
# the screens) and ends with the line "N passed, N failed". The tests start the SQL Server
# stand-in themselves; MariaDB and the folder the program runs in are made here.
set -u
cd "$(dirname "$0")/.."
export MONO_IOMAP=drive LANG=pt_BR.UTF-8
dotnet build FolhaPagamento.sln -nologo -v q -clp:ErrorsOnly || { echo "0 passed, 1 failed"; exit 1; }
[ -f 001_Business/sql/mariadb.sh ] && bash 001_Business/sql/mariadb.sh start
# The folder the program runs in (the test fixture makes it the working folder), with what it
# finds on drive C, laid out as start.sh does.
. 003_FolhaPagamento/unidade_c.sh
export FOLHA_PASTA; FOLHA_PASTA=$(mktemp -d -t folha-pasta.XXXXXX)
trap 'rm -rf "$FOLHA_PASTA"' EXIT
unidade_c "$FOLHA_PASTA"
runner="${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net472/xunit.console.exe"
log=$(mktemp)
rodar() {
    local antes; antes=$(grep -cE 'Total: [0-9]+' "$log")
    timeout 2400 xvfb-run -a -s "-screen 0 1600x1200x24" mono "$runner" tests/Folha.Tests/bin/Debug/Folha.Tests.dll \
        -noshadow -parallel none -noappdomain "$@" 2>&1 | tee -a "$log"
    [ "$(grep -cE 'Total: [0-9]+' "$log")" -gt "$antes" ] || echo "Total: 0, Errors: 1, Failed: 0, Skipped: 0" >>"$log"
}
# The launcher test opens every screen; it runs in a process of its own after the others.
if [ $# -gt 0 ]; then rodar "$@"; else rodar -notrait "Grupo=Lancador"; rodar -trait "Grupo=Lancador"; fi
soma() { grep -oE "$1: [0-9]+" "$log" | awk '{s += $2} END {print s + 0}'; }
total=$(soma Total); failed=$(( $(soma Failed) + $(soma Errors) )); skipped=$(soma Skipped)
echo "$((total - failed - skipped)) passed, $failed failed"
[ "$failed" -eq 0 ] && [ "$total" -gt 0 ]
