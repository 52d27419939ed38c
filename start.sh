#!/usr/bin/env bash
# Starts a serial link (socat: /dev/ttyS80 <-> /dev/ttyS81), the transmitter stand-in on
# /dev/ttyS81 and ElneTra, under Mono with a German culture (on Xvfb where there is no display).
# Arguments: the stand-in's device letter (P) and device code 2 (0).
set -euo pipefail
cd "$(dirname "$0")"
letter=${1:-P}
code=${2:-0}
gcc -shared -fPIC -O2 -o stubs/modemlines/modemlines.so stubs/modemlines/modemlines.c -ldl
dotnet build src/ElneTra.vbproj -nologo -v q
dotnet build stubs/Transmitter/Transmitter.vbproj -nologo -v q
dotnet build stubs/explorer/explorer.vbproj -nologo -v q
export LANG=de_DE.UTF-8 MONO_IOMAP=all LD_PRELOAD=$PWD/stubs/modemlines/modemlines.so
export PATH=$PWD/stubs/explorer:$PATH

socat PTY,link=/dev/ttyS80,raw,echo=0 PTY,link=/dev/ttyS81,raw,echo=0 &
link=$!
trap 'kill $link $transmitter 2>/dev/null' EXIT
sleep 1
mono stubs/Transmitter/bin/Debug/net48/Transmitter.exe "$letter" "$code" /dev/ttyS81 &
transmitter=$!
if [ -n "${DISPLAY:-}" ]; then
  mono src/bin/Debug/net48/ElneTra.exe
else
  xvfb-run -a -s "-screen 0 1280x1024x24" mono src/bin/Debug/net48/ElneTra.exe
fi
