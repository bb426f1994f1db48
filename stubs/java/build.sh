#!/bin/sh
# Stand-in build: compiles the Java scale driver/upgrader stand-in into ScaleUpgrader.jar in the
# output folder (bin/, beside the programs), where RUA_Interface's class path looks for it.
set -e
here=$(cd "$(dirname "$0")" && pwd)
out=${1:-$here/../../bin}
classes=$(mktemp -d)
javac -nowarn -d "$classes" $(find "$here/src" -name '*.java')
mkdir -p "$out"
jar cf "$out/ScaleUpgrader.jar" -C "$classes" .
rm -rf "$classes"
# The upgrader's class path also needs log4j 1.2's Logger: Debian's log4j-over-slf4j (libslf4j-java) serves it.
mkdir -p "$out/lib"
for j in log4j-over-slf4j slf4j-api; do
  if [ -f "/usr/share/java/$j.jar" ]; then cp "/usr/share/java/$j.jar" "$out/lib/"; fi
done
