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
  stubs/StationModem/StationModem.vbproj \
  ; do
  dotnet build "$p" -nologo -v q
done
# The modem-line shim that lets Mono open a pseudo-terminal as a serial port.
gcc -shared -fPIC -o stubs/StationModem/bin/Debug/libptyline.so stubs/StationModem/ptyline.c -ldl
# The interop libraries' example checks their own code against the connection-point stand-in.
xvfb-run -a mono examples/InteropExample/bin/Debug/InteropExample.exe
if [ -f tests/Tests.vbproj ]; then
  dotnet build tests/Tests.vbproj -nologo -v q
  LD_PRELOAD="$PWD/stubs/StationModem/bin/Debug/libptyline.so" xvfb-run -a mono "$HOME/.nuget/packages/xunit.runner.console/2.9.3/tools/net472/xunit.console.exe" tests/bin/Debug/Tests.dll -noshadow
fi
