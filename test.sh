#!/usr/bin/env bash
# Builds the program and its stand-ins, starts the stand-ins the tests need, runs all tests under Mono and
# Xvfb, stops the stand-ins, and prints a closing line "N passed, N failed".
set -u
cd "$(dirname "$0")"
export MONO_IOMAP=all
mkdir -p run
dotnet build tests/LabelInitializer.Tests -nologo -v q || exit 1
stubs/SqlServer/start.sh || exit 1
stubs/RsiUnit/start.sh >/dev/null || exit 1
trap 'stubs/RsiUnit/stop.sh; stubs/SqlServer/stop.sh' EXIT
timeout 1200 xvfb-run -a dotnet test tests/LabelInitializer.Tests --no-build -nologo 2>&1 | tee run/test.log
status=${PIPESTATUS[0]}
passed=$(grep -oE 'Passed: +[0-9]+' run/test.log | grep -oE '[0-9]+' | tail -1)
failed=$(grep -oE 'Failed: +[0-9]+' run/test.log | grep -oE '[0-9]+' | tail -1)
echo "${passed:-0} passed, ${failed:-0} failed"
[ "$status" -eq 0 ] && [ "${passed:-0}" -gt 0 ]
