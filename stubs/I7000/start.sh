#!/usr/bin/env bash
# Starts the module stand-in (arguments: its address and number of channels), then 7k_ao, on
# Xvfb when there is no display; the stand-in ends with the program.
set -e
cd "$(dirname "$0")/../.."
dotnet build src > /dev/null
dotnet build stubs/I7000 > /dev/null
mono stubs/I7000/bin/Debug/net48/I7000.exe "$@" &
standin=$!
trap 'kill $standin' EXIT
until [ -e /dev/ttyACM0 ]; do sleep 0.1; done
program=src/bin/Debug/net48/I7kao.exe
if [ -n "${DISPLAY-}" ]; then mono $program; else xvfb-run -a mono $program; fi
