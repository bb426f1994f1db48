#!/usr/bin/env bash
# Builds every part of MXBusiness and runs all tests, on a clean checkout.
# Installs what it needs (Debian's mono-complete, xvfb, openbox for tools/run.sh, a JDK) when missing and starts Xvfb.
set -euo pipefail
cd "$(dirname "$0")/.."
need=()
command -v mono >/dev/null || need+=(mono-complete)
command -v Xvfb >/dev/null || need+=(xvfb)
command -v openbox >/dev/null || need+=(openbox)
command -v javac >/dev/null || need+=(default-jdk-headless)
command -v gcc >/dev/null || need+=(gcc)
[ -f /usr/share/java/log4j-over-slf4j.jar ] || need+=(libslf4j-java)
if [ ${#need[@]} -gt 0 ]; then
  apt-get update -qq
  DEBIAN_FRONTEND=noninteractive apt-get install -y -qq "${need[@]}" >/dev/null
fi
export MONO_IOMAP=all
if [ -z "${DISPLAY:-}" ]; then
  n=90; while [ -e /tmp/.X$n-lock ]; do n=$((n+1)); done
  # -noreset: by default Xvfb resets whenever its last client leaves, and a test process's connection made during
  # that reset fails ("Could not open display"); a desktop's X server stays up between programs
  Xvfb :$n -noreset -screen 0 1280x1024x24 -nolisten tcp >/dev/null 2>&1 &
  export DISPLAY=:$n
  for _ in $(seq 50); do [ -S /tmp/.X11-unix/X$n ] && break; sleep 0.1; done
fi
dotnet build MXBusiness.sln -nologo -v:q
sh stubs/java/build.sh bin
log=$(mktemp)
set +e
dotnet test MXBusiness.sln --no-build -nologo -m:1 2>&1 | tee "$log"
rc=${PIPESTATUS[0]}
set -e
passed=$(grep -oE 'Passed: +[0-9]+' "$log" | awk '{s+=$2} END {print s+0}')
failed=$(grep -oE 'Failed: +[0-9]+' "$log" | awk '{s+=$2} END {print s+0}')
echo "$passed passed, $failed failed"
exit $rc
