#!/usr/bin/env bash
# Builds and starts ElneTra under Mono with a German culture, on Xvfb where there is no display.
set -euo pipefail
cd "$(dirname "$0")"
dotnet build src/ElneTra.vbproj -nologo -v q
export LANG=de_DE.UTF-8 MONO_IOMAP=all
if [ -n "${DISPLAY:-}" ]; then
  mono src/bin/Debug/net48/ElneTra.exe
else
  xvfb-run -a -s "-screen 0 1280x1024x24" mono src/bin/Debug/net48/ElneTra.exe
fi
