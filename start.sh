#!/usr/bin/env bash
# Builds BatterieMonitor, starts MariaDB on 127.0.0.1 with the schema and the sensors' stand-in
# data, Xvfb where there is no display, and the program under Mono from its output folder.
set -eo pipefail
cd "$(dirname "$0")"
. ./setup.sh
$SUDO mariadb batteriemonitor < stubs/sensordata.sql
dotnet build src -nologo -v q
cd src/bin/Debug/net48
grep -q "<Zugang>" SetBatterieMonitor.xml || sed -i "s#<Programm>#<Programm>\n    <Zugang>$ZUGANG</Zugang>#" SetBatterieMonitor.xml
if [ -z "$DISPLAY" ]; then
  # Left running: after the settings are saved the program restarts itself as a new process.
  pgrep -f "Xvfb :98" >/dev/null || (Xvfb :98 -screen 0 1280x1024x24 >/dev/null 2>&1 &)
  export DISPLAY=:98
fi
MONO_IOMAP=all LANG=de_DE.UTF-8 mono BatterieMonitor.exe
