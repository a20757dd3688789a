#!/usr/bin/env bash
# Builds the program, its stand-ins and the tests, and runs the tests under Mono, under Xvfb when
# there is no display. Ends with a line "tests: N passed, N failed".
set -eu
cd "$(dirname "$0")/.."
dotnet build tests/H88xxRSNet.Tests.vbproj -nologo -v q
if [ -z "${DISPLAY:-}" ]; then
  Xvfb :98 -screen 0 1024x768x24 >/dev/null 2>&1 &
  xvfb=$!
  export DISPLAY=:98
  sleep 1
  # Forms are activated through the window manager.
  openbox >/dev/null 2>&1 &
  wm=$!
  trap 'kill $xvfb $wm' EXIT
  sleep 1
fi
runner=$(ls ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net472/xunit.console.exe)
rc=0
# The program is written for a Japanese system, whose dates it reads and writes.
LANG=ja_JP.UTF-8 MONO_IOMAP=all mono "$runner" tests/bin/Debug/net48/H88xxRSNet.Tests.exe -noshadow -parallel none -xml tests/bin/results.xml || rc=$?
python3 - <<'PY'
import xml.etree.ElementTree as ET
a = ET.parse("tests/bin/results.xml").getroot().find("assembly")
print("tests: %s passed, %d failed" % (a.get("passed"), int(a.get("failed")) + int(a.get("errors"))))
PY
exit $rc
