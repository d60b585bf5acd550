#!/bin/sh
# Stand-in helper: runs the serial device stand-in (SerialDevice.exe) behind a socat pseudo-terminal linked as PORT.
# Usage: start-device.sh PORT PRODUCTCODE FAMILY STATEDIR LOGFILE [options of SerialDevice.exe]
#   e.g. start-device.sh /dev/ttyUSB9 12 isde /tmp/dev /tmp/dev/log.txt --password 123456
# Stays in the foreground (as socat, which ends the device when it ends); PORT appears once socat runs.
# socat splits the command at spaces and reads ',' ':' '!' itself, so arguments must not contain them.
# SERIALDEVICE_EXE overrides the program's path (default: bin/Debug/net48/SerialDevice.exe beside this file).
set -e
port=$1
shift
exe=${SERIALDEVICE_EXE:-$(dirname "$(readlink -f "$0")")/bin/Debug/net48/SerialDevice.exe}
rm -f "$port"
exec socat pty,raw,echo=0,link="$port" EXEC:"mono $exe $*"
