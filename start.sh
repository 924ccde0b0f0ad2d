#!/usr/bin/env bash
# Starts pelmeRo against the stand-in content server (stubs/ContentServer), which serves the
# catalogue folder given as the first argument, stubs/catalogue by default. The program saves its
# downloads in the working folder work/.
set -euo pipefail
root=$(cd "$(dirname "$0")" && pwd)
catalogue=$(cd "${1:-$root/stubs/catalogue}" && pwd)
port=${PORT:-8089}
dotnet build "$root/src" -v q -nologo
dotnet build "$root/stubs/ContentServer" -v q -nologo
mkdir -p "$root/work" && cd "$root/work"
mono "$root/stubs/ContentServer/bin/Debug/net48/ContentServer.exe" "$port" "$catalogue" &
trap 'kill $!' EXIT
http_proxy=http://127.0.0.1:$port MONO_IOMAP=all mono "$root/src/bin/Debug/net48/pelmeRo.exe"
