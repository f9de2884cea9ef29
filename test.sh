#!/usr/bin/env bash
# Installs what is missing, builds the program and runs all tests under Mono on Xvfb, against a
# test database bmtest on the local MariaDB and in a home folder of their own (a new install).
set -eo pipefail
cd "$(dirname "$0")"
. ./setup.sh
$SUDO mariadb -e "DROP DATABASE IF EXISTS bmtest; CREATE DATABASE bmtest; GRANT ALL ON bmtest.* TO 'bm'@'127.0.0.1';"
$SUDO mariadb bmtest < src/schema.sql
dotnet build tests -nologo -v q
if [ -z "$DISPLAY" ]; then
  Xvfb :97 -screen 0 1280x1024x24 >/dev/null 2>&1 &
  trap "kill $!" EXIT
  export DISPLAY=:97
fi
export DOTNET_CLI_HOME="${DOTNET_CLI_HOME:-$HOME}" NUGET_PACKAGES="${NUGET_PACKAGES:-$HOME/.nuget/packages}"
log=$(mktemp)
set +e
HOME=$(mktemp -d) MONO_IOMAP=all LANG=de_DE.UTF-8 DOTNET_CLI_UI_LANGUAGE=en dotnet test tests --no-build 2>&1 | tee "$log"
rc=${PIPESTATUS[0]}
sed -n 's/.*Failed: *\([0-9]*\), Passed: *\([0-9]*\).*/\2 passed, \1 failed/p' "$log" | tail -n 1
exit $rc
