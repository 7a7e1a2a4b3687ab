#!/usr/bin/env bash
# Builds the program, its stand-ins and the tests into build/.
root=$(cd "$(dirname "$0")/.." && pwd)
cd "$root" || exit 1
dotnet build src/Fennedex.vbproj -c Release -o build/app -nologo -v q || exit 1
# Lecteur C: (c:\... sous Mono = dossier "c:" du dossier courant) à côté de Fennedex.exe
mkdir -p build/app/c: build/tests/c:
for p in SqlServer Gemini adb; do
  dotnet build stubs/$p/$p.vbproj -c Release -o build/$(echo $p | tr A-Z a-z) -nologo -v q || exit 1
done
dotnet build tests/Fennedex.Tests.vbproj -c Release -o build/tests -nologo -v q || exit 1
