#!/usr/bin/env bash
# Starts one of MXBusiness's programs from bin/ (build first: bash tools/test.sh or dotnet build MXBusiness.sln)
# with what it needs: Xvfb and a window manager (openbox) when there is no DISPLAY, the SQL Server stand-in on
# 127.0.0.1:14330, the connection settings and the scale driver's run folder in the program's data folder, and the
# Java stand-in's jar.
# Usage: bash tools/run.sh MXBusiness.exe | Splash.exe | HotFix0001.exe | import.exe ARGS | MXScheduler.exe
set -euo pipefail
root=$(cd "$(dirname "$0")/.." && pwd)
bin=$root/bin
export MONO_IOMAP=all ProgramW6432=$bin/ProgramFiles
if [ -z "${DISPLAY:-}" ]; then
  n=90; while [ -e /tmp/.X$n-lock ]; do n=$((n+1)); done
  Xvfb :$n -screen 0 1280x1024x24 -nolisten tcp >/dev/null 2>&1 &
  export DISPLAY=:$n
  for _ in $(seq 50); do [ -S /tmp/.X11-unix/X$n ] && break; sleep 0.1; done
  # a window manager: X raises Form.Activated (the licence wizard's check starts from it) only under one
  openbox >/dev/null 2>&1 &
fi
if ! (exec 3<>/dev/tcp/127.0.0.1/14330) 2>/dev/null; then
  (cd "$bin" && nohup mono SqlServer.exe 14330 "$bin/SqlServerData" >/dev/null 2>&1 &)
  for _ in $(seq 100); do (exec 3<>/dev/tcp/127.0.0.1/14330) 2>/dev/null && break; sleep 0.1; done
fi
# Mono's CommonApplicationData is /usr/share; the instance's long name comes from MXBusiness.ini.
data=/usr/share/DormeTo/MXBusiness/MXBusiness
# the installation's Reports (backups copy it) and Backups folders and the Desktop Mono's file dialogs open on
mkdir -p "$data/MXAPI RunDir" "$data/Reports" "$data/Backups" "$HOME/Desktop"
cp -n "$bin/ConnectionSettings.xml" "$bin/Log4NetConfig.xml" "$bin/MXS_Log4NetConfig.xml" "$data/"
cp -rn "$bin/Drivers/MXAPI/RunDir/." "$data/MXAPI RunDir/"
# the label designer's installed static tables, and the text editor's exchange folder
mkdir -p "/usr/share/Gardevan Telbevio/Shared Data" "/usr/share/Gardevan Telbevio/MXBusiness/MXBusiness"
cp -n "$bin/Shared Data/static_tables.xml" "/usr/share/Gardevan Telbevio/Shared Data/"
[ -f "$bin/ScaleUpgrader.jar" ] || sh "$root/stubs/java/build.sh" "$bin"
cd "$bin"
prog=$1; shift
case "$prog" in
  MXScheduler.exe) # mono-service won't start while a lock file of an ended run is left
    [ -f /tmp/MXScheduler.lock ] && ! kill -0 "$(cat /tmp/MXScheduler.lock)" 2>/dev/null && rm -f /tmp/MXScheduler.lock
    exec mono-service -l:/tmp/MXScheduler.lock MXScheduler.exe "$@" ;;
  *) exec mono "$prog" "$@" ;;
esac
