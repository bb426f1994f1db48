#!/bin/sh
# Stand-in build: compiles the Java scale driver/upgrader stand-in into ScaleUpgrader.jar in the
# output folder (bin/, beside the programs), where 015's class path looks for it.
set -e
here=$(cd "$(dirname "$0")" && pwd)
out=${1:-$here/../../bin}
classes=$(mktemp -d)
javac -nowarn -d "$classes" $(find "$here/src" -name '*.java')
mkdir -p "$out"
jar cf "$out/ScaleUpgrader.jar" -C "$classes" .
rm -rf "$classes"
