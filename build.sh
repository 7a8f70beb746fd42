#!/usr/bin/env bash
# Builds the stand-ins, the four programs (into out/mitevik and out/cyvaren) and the tests.
set -euo pipefail
cd "$(dirname "$0")"
gcc -shared -fPIC -O2 -o stubs/winapi/libwinapi.so stubs/winapi/winapi.c -lX11
for p in stubs/sqlserver/sqlserver.vbproj 002_mitevik/src/mitevik.vbproj 003_marucvup/src/marucvup.vbproj \
         004_cyvaren/src/cyvaren.vbproj 001_marusvup/src/marusvup.vbproj tests/tests.vbproj; do
  dotnet build -nologo -v q -clp:ErrorsOnly "$p"
done
cp stubs/winapi/libwinapi.so out/mitevik/
cp stubs/winapi/libwinapi.so out/cyvaren/
