#!/usr/bin/env bash
# Builds everything (program, stand-ins, tests) and runs the tests under a virtual display.
set -euo pipefail
cd "$(dirname "$0")"
dotnet build SDMS.sln -nologo -v q
runner="$HOME/.nuget/packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe"
export MONO_IOMAP=all
out=$(mktemp)
# The instrument tests link two pseudo-terminals; the tests and the instrument stand-in run with
# the library of stubs/Serial (built with the stand-in) so that Mono's SerialPort opens them.
xvfb-run -a -s "-screen 0 1280x1024x24" env LD_PRELOAD="$PWD/stubs/Serial/bin/ptyioctl.so" mono "$runner" tests/SDMS.Tests/bin/Debug/net48/SDMS.Tests.dll -noappdomain 2>&1 | tee "$out" | grep -v "^  at \|^System.Threading.ThreadAbortException\|^System.NullReferenceException: Object reference" || true
grep -q "Errors: 0, Failed: 0" "$out"
