#!/usr/bin/env bash
# Builds Fennedex, starts its stand-ins and opens the program on the current display.
root=$(cd "$(dirname "$0")/.." && pwd)
cd "$root"
bash scripts/build.sh || exit 1
bash scripts/services.sh
export LANG=fr_FR.UTF-8 MONO_IOMAP=all PATH="$root/stubs/adb:$PATH" ADB_LOG="$root/run/adb.log"
cd build/app
exec mono Fennedex.exe
