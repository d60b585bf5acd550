#!/usr/bin/env bash
# Builds the program and starts it under Mono with the stand-ins it needs (README: "Start").
set -euo pipefail
cd "$(dirname "$0")"
dotnet build -nologo -v q My/App.vbproj
gcc -shared -fPIC -o stubs/SerialDevice/ptyline.so stubs/SerialDevice/ptyline.c -ldl
# The update server stand-in, on this machine only.
python3 -m http.server --bind 127.0.0.1 --directory stubs/UpdateServer 8765 >/dev/null 2>&1 &
server=$!
trap 'kill $server' EXIT
export MONO_IOMAP=all PATH="$PWD/stubs/shell:$PATH"
display=(); [ -n "${DISPLAY:-}" ] || display=(xvfb-run -a)
LD_PRELOAD="$PWD/stubs/SerialDevice/ptyline.so" "${display[@]}" mono My/bin/Debug/net48/App.exe "$@"
