#!/bin/bash
# Builds the program and its tests, then runs the tests under Xvfb with the program's stand-ins,
# in a registry of their own (HOME and MONO_REGISTRY_PATH), so no user setting is touched. Openbox is
# the window manager, which minimizing needs.
set -e
cd "$(dirname "$0")/.."
dotnet build tests/aClock.Tests.vbproj
out=tests/bin/Debug/net48
scratch=$(mktemp -d)
cd "$out"
HOME=$scratch MONO_REGISTRY_PATH=$scratch/machine MONO_IOMAP=all FONTCONFIG_FILE=$PWD/../../../../stubs/fonts.conf \
PATH=$PWD/../../../../stubs:$PATH xvfb-run -a -s "-screen 0 1024x768x24" \
sh -c 'openbox & sleep 1; exec mono xunit.console.exe aClock.Tests.exe -noappdomain "$@"' sh "$@"
