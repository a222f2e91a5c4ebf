#!/usr/bin/env bash
# Builds every part that compiles and runs the tests under Mono.
set -euo pipefail
cd "$(dirname "$0")"
export MONO_IOMAP=all LANG=es_ES.UTF-8
for p in \
  001_SCOMLib/src/SCOMLib.csproj \
  004_AxSCOMLib/src/AxSCOMLib.csproj \
  005_ecGraphOcx/src/ecGraphOcx.csproj \
  stubs/ConnectionPoints/ConnectionPoints.csproj \
  examples/InteropExample/InteropExample.csproj \
  003_FentaNix/src/FentaNix.vbproj \
  stubs/IniProfile/IniProfile.vbproj \
  007_PorDefecto/src/PorDefecto.vbproj \
  006_Aguas/src/Aguas.vbproj \
  002_Zenrilin/src/Zenrilin.vbproj \
  ; do
  dotnet build "$p" -nologo -v q
done
# The interop libraries' example checks their own code against the connection-point stand-in.
xvfb-run -a mono examples/InteropExample/bin/Debug/InteropExample.exe
if [ -f tests/Tests.vbproj ]; then
  dotnet build tests/Tests.vbproj -nologo -v q
  xvfb-run -a mono "$HOME/.nuget/packages/xunit.runner.console/2.9.3/tools/net472/xunit.console.exe" tests/bin/Debug/Tests.dll -noshadow
fi
