#!/usr/bin/env bash
# Builds the program, its stand-ins and the tests into build/.
set -e
root=$(cd "$(dirname "$0")/.." && pwd)
cd "$root"
dotnet build src/Fennedex.vbproj -c Release -o build/app -nologo -v q
for p in SqlServer Gemini adb; do
  [ -f stubs/$p/$p.vbproj ] && dotnet build stubs/$p/$p.vbproj -c Release -o build/$(echo $p | tr A-Z a-z) -nologo -v q
done
[ -f tests/Fennedex.Tests.vbproj ] && dotnet build tests/Fennedex.Tests.vbproj -c Release -o build/tests -nologo -v q
exit 0
