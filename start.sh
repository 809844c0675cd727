#!/usr/bin/env bash
# Starts the program on the sample editor library, laying it out in sample/ on first use.
set -euo pipefail
cd "$(dirname "$0")"
[ -f sample/config/Tonium/Pacemaker/Music.DB ] || bash stubs/sample-library/make-library.sh sample
[ -f src/bin/Release/net48/PMExplorer.exe ] || dotnet build src/PMExplorer.vbproj -c Release
export MONO_IOMAP=all XDG_CONFIG_HOME="$PWD/sample/config"
if [ -n "${DISPLAY:-}" ]; then
    exec mono src/bin/Release/net48/PMExplorer.exe
fi
exec xvfb-run -a -s "-screen 0 1280x1024x24" mono src/bin/Release/net48/PMExplorer.exe
