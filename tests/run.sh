#!/usr/bin/env bash
# Builds the program, the stand-ins and the tests, then runs the tests under Mono.
set -euo pipefail
cd "$(dirname "$0")"
dotnet build -nologo -v q
packages=$(dotnet msbuild -getProperty:NuGetPackageRoot)
MONO_IOMAP=all mono "$packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe" bin/Debug/net48/Tests.dll -parallel none
