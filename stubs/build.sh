#!/bin/sh
# Builds what stubs/ holds: the Windows DLL stand-ins (lib/) and the stand-in installer that the
# download server stand-in serves (server/ mirrors the download URL's path).
set -e
cd "$(dirname "$0")"
mkdir -p lib
gcc -shared -fPIC -o lib/libkernel32.so kernel32.c
gcc -shared -fPIC -o lib/libShell32.so shell32.c
gcc -shared -fPIC -o lib/libuser32.so user32.c
dotnet build installer -nologo -v q -o server/zips/Tools/MyRobocopy
