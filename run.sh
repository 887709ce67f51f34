#!/usr/bin/env bash
# ./run.sh test: installs what is missing, starts MariaDB, loads db/payroll.sql afresh, builds and runs the tests.
# ./run.sh start: the same setup, keeping data already there, then builds and starts the program.
set -euo pipefail
cd "$(dirname "$0")"
if ! dpkg -s mono-devel mariadb-server xvfb xauth >/dev/null 2>&1; then
    apt-get update -q
    DEBIAN_FRONTEND=noninteractive apt-get install -y -q mono-devel mariadb-server xvfb xauth
fi
mariadb-admin ping >/dev/null 2>&1 || service mariadb start
display() { if [ -n "${DISPLAY:-}" ]; then "$@"; else xvfb-run -a "$@"; fi; }
case "${1:-}" in
test)
    mariadb < db/payroll.sql
    dotnet build tests/CH3DatabaseWithDataTier.Tests.vbproj
    packages=$(dotnet nuget locals global-packages -l | sed 's/^global-packages: //')
    display mono "$packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe" \
        tests/bin/Debug/net48/CH3DatabaseWithDataTier.Tests.dll -parallel none -noappdomain ;;
start)
    mariadb -e "USE payroll" 2>/dev/null || mariadb < db/payroll.sql
    dotnet build src/CH3DatabaseWithDataTier.vbproj
    display mono src/bin/Debug/net48/CH3DatabaseWithDataTier.exe ;;
*)
    echo "usage: $0 test|start" >&2; exit 2 ;;
esac
