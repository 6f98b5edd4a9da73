#!/bin/bash
# Starts the program on the stand-in for the sensor line (stubs/SensorBus), not on real sensors:
#   bash stubs/start.sh 4 1:24.5:55.0 55:19.0:60.5 110:22.0:45.0
# links COM4 here to one end of a pseudo-terminal pair and runs SensorBus with those sensors on
# the other; in the window, COM 4 and "Apri Porta Seriale" open it. The bench stops with the
# program.
set -e
. "$(dirname "$0")/bench.sh"
n=$1
shift
socat pty,raw,echo=0,link=COM$n pty,raw,echo=0,link=SENSORS$n &
line=$!
trap 'kill $line $bus 2>/dev/null' EXIT
while [ ! -e COM$n ] || [ ! -e SENSORS$n ]; do sleep 0.1; done
mono stubs/SensorBus/bin/Debug/net48/SensorBus.exe SENSORS$n "$@" &
bus=$!
if [ -n "$DISPLAY" ]; then
    mono src/bin/Debug/net48/WindowsApplication1.exe
else
    xvfb-run -a mono src/bin/Debug/net48/WindowsApplication1.exe
fi
