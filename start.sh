#!/usr/bin/env bash
# Builds the program if needed, starts the stand-ins it needs (SQL Server, RSI label unit) and starts the
# program under Mono, inside xvfb-run when no display is set. Stand-ins stop when the program ends.
set -u
cd "$(dirname "$0")"
export MONO_IOMAP=all
exe=src/bin/Debug/net48/LabelInitializer.exe
[ -f "$exe" ] || dotnet build src/LabelInitializer.vbproj -nologo -v q || exit 1
stubs/SqlServer/start.sh || exit 1
stubs/RsiUnit/start.sh || exit 1
trap 'stubs/RsiUnit/stop.sh; stubs/SqlServer/stop.sh' EXIT
if [ -n "${DISPLAY:-}" ]; then mono "$exe"; else xvfb-run -a mono "$exe"; fi
