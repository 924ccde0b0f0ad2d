#!/usr/bin/env bash
# Builds the program, the stand-ins and the tests, then runs the tests under Mono. The forms need a
# display: the tests get a virtual one (Xvfb) on the first display number that no X server holds.
# Mono opens and closes one connection before the one it keeps, so Xvfb must not reset when its
# last client leaves (-noreset): a connection made during that reset is refused.
set -euo pipefail
cd "$(dirname "$0")"
dotnet build -nologo -v q
packages=$(dotnet msbuild -getProperty:NuGetPackageRoot)
coproc Xvfb -displayfd 1 -nolisten tcp -noreset 2>/dev/null
trap "kill $COPROC_PID" EXIT
read -r display <&"${COPROC[0]}" || { echo "Xvfb did not start" >&2; exit 1; }
DISPLAY=:$display MONO_IOMAP=all mono "$packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe" bin/Debug/net48/Tests.dll -parallel none
