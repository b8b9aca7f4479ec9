#!/usr/bin/env bash
# Starts the monitoring console (001, default), the GPS tracker (003: `scripts/start.sh gps`) or the
# image server's stand-in on 127.0.0.1:8031 (`scripts/start.sh images FOLDER`).
# Builds what it starts, starts MariaDB with the schema, and lays out the folder that the code
# reads as Environ("appdata") (sounds and the tracker program). Needs an X display: under a headless
# machine run it as `xvfb-run -a scripts/start.sh`.
set -u
cd "$(dirname "$0")/.."
export MONO_IOMAP=all
export appdata="${appdata:-$HOME/.tellatra-appdata}"
mkdir -p "$appdata/tellatra"
if [ "${1:-}" = images ]; then
  dotnet build stubs/Stubs.vbproj -nologo -v q -clp:ErrorsOnly || exit 1
  exec mono stubs/bin/Debug/net48/Stubs.exe "${2:?usage: scripts/start.sh images FOLDER}"
fi
dotnet build 003_My/src/App.vbproj -nologo -v q -clp:ErrorsOnly || exit 1
cp 003_My/src/bin/Debug/net48/Rastreador_GPS_Gmap_Tellatra.exe "$appdata/tellatra/"
if [ "${1:-}" = gps ]; then
  exec mono "$appdata/tellatra/Rastreador_GPS_Gmap_Tellatra.exe"
fi
dotnet build 001_Tellatra/src/Tellatra.vbproj -nologo -v q -clp:ErrorsOnly || exit 1
cp 001_Tellatra/sonidos/*.wav "$appdata/tellatra/"
scripts/db.sh start >/dev/null || exit 1
exec mono 001_Tellatra/src/bin/Debug/net48/Tellatra.exe
