#!/usr/bin/env bash
# The README's start command: starts the SQL Server stand-in and MariaDB on this machine,
# points the Folha\Padrao settings at them and opens the launcher (under Xvfb when there is no
# DISPLAY) in its own folder, laid out as drive C. Build first with: dotnet build FolhaPagamento.sln
set -u
cd "$(dirname "$0")"
export MONO_IOMAP=drive LANG=pt_BR.UTF-8
porta=${FOLHA_PORTA:-14330}
dados=${FOLHA_DADOS:-$HOME/.folha/dados}
pasta=${FOLHA_PASTA:-$HOME/.folha}
. 003_FolhaPagamento/unidade_c.sh
unidade_c "$pasta"
mkdir -p "$dados"
mono stubs/SqlServer/bin/Debug/SqlServerStub.exe "$porta" "$dados" 001_Business/sql >"$dados/sqlserver.log" 2>&1 &
stub=$!
trap 'kill $stub 2>/dev/null' EXIT
[ -f 001_Business/sql/mariadb.sh ] && bash 001_Business/sql/mariadb.sh start
r="$HOME/.mono/registry/CurrentUser/software/vb and vba program settings/folha/padrao"
mkdir -p "$r"
valor() { printf '<value name="%s"\ntype="string">%s</value>\n' "$1" "$2"; }
# Keeps the other settings the program saved; replaces these six.
chaves='^<value name="(IP|UltimoBanco|USUARIO|SENHA|IPMySQL|IPGestorPrev)"'
antigos=$( [ -f "$r/values.xml" ] && awk -v k="$chaves" '$0 ~ k {pula = ($0 !~ /<\/value>/); next} pula {pula = ($0 !~ /<\/value>/); next} !/^<\/?values>$/' "$r/values.xml")
{ echo "<values>"; [ -n "$antigos" ] && echo "$antigos"; valor IP "127.0.0.1,$porta"; valor UltimoBanco "${FOLHA_BANCO:-Folha}"
  valor USUARIO sa; valor SENHA sa; valor IPMySQL 127.0.0.1; valor IPGestorPrev 127.0.0.1; echo "</values>"; } >"$r/values.xml.novo"
mv "$r/values.xml.novo" "$r/values.xml"
sleep 2
exe=$PWD/002_Debugger/src/bin/Debug/Debugger.exe
cd "$pasta"
if [ -n "${DISPLAY:-}" ]; then mono "$exe"; else xvfb-run -a mono "$exe"; fi
