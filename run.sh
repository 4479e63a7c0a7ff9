#!/usr/bin/env bash
# RenriRen's start and test commands (see README.md).
#   ./run.sh [frm_arac|frm_sofor_karti|FrmSefer]   opens that screen (frm_arac when none is given)
#   ./run.sh test                                   builds the program and runs the tests
# Both start the SQL Server stand-in on 127.0.0.1:14333 when it isn't running yet.
set -euo pipefail
cd "$(dirname "$0")"
export LANG=tr_TR.UTF-8 MONO_IOMAP=all
port=14333
data=${RENRIREN_DATA:-$HOME/.renriren/data}

listening() { (exec 3<>"/dev/tcp/127.0.0.1/$port") 2>/dev/null; }

if ! listening; then
    dotnet build -nologo -v q stubs/SqlServer/SqlServer.vbproj
    mkdir -p "$data"
    nohup mono stubs/SqlServer/bin/Debug/net48/SqlServer.exe "$port" "$data" "$PWD/src/Database" >> "$data/sqlserver.log" 2>&1 &
    for _ in $(seq 100); do listening && break; sleep 0.2; done
fi

screen() { if [ -n "${DISPLAY:-}" ]; then "$@"; else xvfb-run -a -s "-screen 0 1680x1050x24" "$@"; fi; }

if [ "${1:-}" = test ]; then
    dotnet build -nologo -v q tests/RenriRen.Tests.vbproj
    console=$(find "${NUGET_PACKAGES:-$HOME/.nuget/packages}/nunit.consolerunner" -name nunit3-console.exe | head -n 1)
    # In process: under Mono the console's separate agent at times closes its connection while being
    # stopped after the run ("RemotingException: Connection closed"), losing the summary.
    screen mono "$console" tests/bin/Debug/net48/RenriRen.Tests.dll --noresult --labels=Before --inprocess
else
    dotnet build -nologo -v q src/RenriRen.vbproj
    screen mono src/bin/Debug/RenriRen.exe "${1:-frm_arac}"
fi
