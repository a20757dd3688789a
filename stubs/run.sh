#!/usr/bin/env bash
# Starts the program on this machine, which has no recorder, no serial port and maybe no display:
# one recorder stand-in (Recorder/) per model given (default 8808) on a pseudo-terminal linked as
# /dev/ttyUSB0, /dev/ttyUSB1, ..., the serial-line stand-ins (SerialLine/) and, when
# DISPLAY is unset, Xvfb with a window manager. WAVES sets what every recorder measures (Recorder.vb says how).
set -u
here=$(cd "$(dirname "$0")" && pwd)
out=bin/Debug/net48
: "${WAVES:=CH1=100,5:5/20 CH2=100@60,5:5/20 CH3=1@30,5:10/0.5 CH4=1@90,5:10/0.5}"
export WAVES
pids=()
i=0
for model in "${@:-8808}"; do
  socat pty,raw,echo=0,ignoreeof,link=/dev/ttyUSB$i SYSTEM:"exec mono $here/Recorder/$out/Recorder.exe $model /tmp/recorder$i.log \$WAVES" &
  pids+=($!)
  i=$((i + 1))
done
if [ -z "${DISPLAY:-}" ]; then
  Xvfb :99 -screen 0 1024x768x24 >/dev/null 2>&1 &
  pids+=($!)
  export DISPLAY=:99
  sleep 1
  # Forms are activated through the window manager.
  openbox >/dev/null 2>&1 &
  pids+=($!)
fi
sleep 1
# The program is written for a Japanese system, whose dates it reads and writes.
LANG=ja_JP.UTF-8 MONO_IOMAP=all mono "$here/SerialLine/$out/SerialLine.exe" "$here/../src/$out/H88xxRS_Net.exe"
rc=$?
kill "${pids[@]}" 2>/dev/null
exit $rc
