#!/usr/bin/env sh
# Lays out the working folder DIR for a run or a test: the paths the programs name (c:\PlantWatchConfig,
# c:\plantwatchconfig, C:\PlantWatchConfig, c:\PlantWatchTemp) resolve there under Mono with MONO_IOMAP=all
# to one copy of this sample configuration. Usage: layout.sh DIR
set -e
here=$(cd "$(dirname "$0")" && pwd)
mkdir -p "$1/c:/PlantWatchTemp"
cp -r "$here/PlantWatchConfig" "$1/c:/PlantWatchConfig"
mkdir "$1/c:/PlantWatchConfig/Images" "$1/c:/PlantWatchConfig/Documentation"
cd "$1"
ln -s PlantWatchConfig c:/plantwatchconfig
ln -s c: C:
# The runtime writes its detailed logs to c:\plantWatchtemp\LogFiles.
mkdir c:/PlantWatchTemp/LogFiles
ln -s PlantWatchTemp c:/plantWatchtemp
# Mono's File.Exists and Directory.Exists ignore MONO_IOMAP: each file and folder is also a link under
# the very name the code checks.
for f in c:/PlantWatchConfig/*; do
  for p in 'c:\PlantWatchConfig\' 'c:\plantwatchconfig\' 'C:\PlantWatchConfig\'; do ln -s "$f" "$p${f##*/}"; done
done
