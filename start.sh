#!/usr/bin/env bash
# Starts one program with the stand-in servers it needs: bash start.sh 44 | 42early | 42later
# (under xvfb-run when there is no display). Builds first.
cd "$(dirname "$0")" || exit 2
case "$1" in
  44) dir=001_SO2017v44/src; exe=SO2017v44.exe ;;
  42early) dir=002_SO2017v42/src; exe=SO2017v42.exe ;;
  42later) dir=003_SO2017v42/src; exe=SO2017v42.exe ;;
  *) echo "usage: bash start.sh 44|42early|42later"; exit 2 ;;
esac
export MONO_IOMAP=all
dotnet build stubs/SO2017Stubs/SO2017Stubs.vbproj -nologo -v q && dotnet build "$dir" -nologo -v q || exit 1
source ./stubs/start-stubs.sh
cd "$dir/bin/Debug" || exit 1
if [ -n "${DISPLAY:-}" ]; then mono "$exe"; else xvfb-run -a mono "$exe"; fi
