#!/usr/bin/env bash
# Installs what PDFEngine4 needs, prepares its database and builds it with the stand-ins of stubs/.
#   bash run.sh test    runs the tests
#   bash run.sh start   starts PDFEngine4 with the stand-in report web service
set -euo pipefail
cd "$(dirname "$0")"
API=http://127.0.0.1:8099/
REPORTS=/tmp/ReportService
# Lets Mono run C:\VelraNo\Runtimes\AVReporting.exe, the follow-up tool that PDFEngine4 starts.
export MONO_IOMAP=all

missing=""
for package in mono-complete xvfb xauth x11-utils postgresql; do
    dpkg -s "$package" >/dev/null 2>&1 || missing="$missing $package"
done
if [ -n "$missing" ]; then
    apt-get update
    DEBIAN_FRONTEND=noninteractive apt-get install -y $missing
fi

# pg_ctlcluster waits until the server takes connections, and fails with its log when it can't start.
pg_isready -h 127.0.0.1 -q || pg_ctlcluster 15 main start
sql() { su postgres -c "psql -v ON_ERROR_STOP=1 -qtA $*"; }
[ "$(sql "-c \"SELECT 1 FROM pg_roles WHERE rolname = 'velrano'\"")" = 1 ] ||
    sql "-c \"CREATE ROLE velrano LOGIN PASSWORD 'velrano'\""
if [ "$(sql "-c \"SELECT 1 FROM pg_database WHERE datname = 'velrano'\"")" != 1 ]; then
    sql "-c \"CREATE DATABASE velrano OWNER velrano\""
    sql "-c \"ALTER DATABASE velrano SET datestyle = 'ISO, MDY'\""
    schema=src/Database/schema.sql
fi
# Loaded on every start, so that a database made before a change of the stand-in gets it too.
sql "-d velrano" < stubs/sqlserver.sql
[ -z "${schema:-}" ] ||
    PGPASSWORD=velrano psql -h 127.0.0.1 -U velrano -d velrano -v ON_ERROR_STOP=1 -q < "$schema"

build() { dotnet build "$@" -nologo -v quiet -clp:NoSummary; }
build src/PDFEngine4.vbproj
build stubs/ReportService/ReportService.vbproj
# PDFEngine4 starts C:\VelraNo\Runtimes\AVReporting.exe, which Mono finds at this path.
build stubs/AVReporting/AVReporting.vbproj -o /VelraNo/Runtimes

case "${1:-}" in
test)
    build tests/PDFEngine4.Tests.vbproj
    runner=$(ls -d "${NUGET_PACKAGES:-$HOME/.nuget/packages}"/nunit.consolerunner/*/tools/nunit3-console.exe | tail -n 1)
    # Each engine the tests start is an X client of its own: without -noreset the server resets
    # when the last client leaves, and an engine starting then finds no display.
    xvfb-run -a -s "-screen 0 1280x1024x24 -noreset" mono "$runner" --inprocess tests/bin/Debug/net48/PDFEngine4.Tests.dll
    ;;
start)
    mono stubs/ReportService/bin/Debug/net48/ReportService.exe "$API" stubs/ReportService/Templates "$REPORTS" &
    service=$!
    trap 'kill $service' EXIT
    if [ -n "${DISPLAY:-}" ]; then
        mono src/bin/Debug/net48/PDFEngine4.exe
    else
        xvfb-run -a -s "-screen 0 1280x1024x24 -noreset" mono src/bin/Debug/net48/PDFEngine4.exe
    fi
    ;;
*)
    echo "usage: bash run.sh test|start" >&2
    exit 2
    ;;
esac
