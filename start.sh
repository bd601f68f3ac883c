#!/bin/bash
# Starts the sensor stand-in, then the program, in the program's folder. Options go to the sensor
# stand-in: --type 66|67|68, --lcd, --level N, --version X.Y.ZZZ, --blocks N.
set -e
cd "$(dirname "$0")"
dotnet build src -c Release -nologo -v q
dotnet build stubs/SensorStandin -c Release -nologo -v q
standin=$PWD/stubs/SensorStandin/bin/Release/net48/SensorStandin.exe
cd src/bin/Release/net48
rm -f COM[0-9]*
mono "$standin" . "$@" > standin.log &
trap "kill $! 2>/dev/null" EXIT
while ! grep -q ready standin.log; do sleep 0.2; done
MONO_IOMAP=all LD_PRELOAD="$PWD/libftd2xx.so" mono Draviro.exe
