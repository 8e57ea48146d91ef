#!/usr/bin/env bash
# Builds if needed, starts the CBT stand-in server on 127.0.0.1:${PORT:-8080} and the program in the
# display $DISPLAY, both in the working folder run/, which keeps ak.log. The server stops with the program.
set -e
cd "$(dirname "$0")"
[ -f stubs/user32/libuser32.so ] || gcc -shared -fPIC -O2 -o stubs/user32/libuser32.so stubs/user32/user32.c -lX11
dotnet build -v q -nologo src/ByNorlenoSync.vbproj
export PATH="$PWD/stubs/bin:$PATH"
dotnet build -v q -nologo stubs/CbtServer/CbtServer.vbproj
mkdir -p run
cd run
mono ../stubs/CbtServer/bin/Debug/net48/CbtServer.exe "${PORT:-8080}" &
trap 'kill $! 2>/dev/null' EXIT
mono ../src/bin/Debug/net48/ByNorlenoSync.exe
