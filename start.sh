#!/usr/bin/env bash
# Builds and starts one of the three programs under Mono, from the working folder run/work, in which
# the paths the code names (c:\PlantWatchConfig, c:\plantwatchconfig, C:\PlantWatchConfig,
# c:\PlantWatchTemp) lead to one copy of the sample configuration (made when run/work is missing).
# Usage: ./start.sh configurator|editor|runtime|rack      (rm -rf run/work for a fresh copy)
set -e
root=$(cd "$(dirname "$0")" && pwd)
case "${1:-}" in
  configurator) proj=PlantWatchConfigurator/src/PlantWatchConfigurator.vbproj; exe=PlantWatchConfigurator.exe ;;
  editor) proj=DALVOTO/src/DALVOTO.csproj; exe=PWUIEditorApplication.exe ;;
  runtime) proj=WindowsApplication1/src/WindowsApplication1.vbproj; exe=WindowsApplication1.exe ;;
  rack) proj=stubs/Stubs.vbproj; exe=Stubs.exe; build="-p:OutputType=Exe -p:IntermediateOutputPath=obj/rack/" ;;
  *) echo "usage: $0 configurator|editor|runtime|rack"; exit 2 ;;
esac
dotnet build "$root/$proj" -nologo -v q -o "$root/run/bin/$1" ${build:-}
work=$root/run/work
[ -d "$work" ] || "$root/sample/layout.sh" "$work"
cd "$work"
export MONO_IOMAP=all
# the Modbus rack stand-in listens on the address of the first rack of pwIO.txt (its fourth line)
if [ "$1" = rack ]; then exec mono "$root/run/bin/rack/$exe" "$(sed -n 4p c:/PlantWatchConfig/pwIO.txt)"; fi
if [ -n "${DISPLAY:-}" ]; then exec mono "$root/run/bin/$1/$exe"; fi
exec xvfb-run -a -s "-screen 0 1280x1024x24" mono "$root/run/bin/$1/$exe"
