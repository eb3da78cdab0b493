#!/usr/bin/env bash
# Builds the program and starts it under Mono, from its own folder (where Options' New report
# finds Template.txt). The summary templates are put in the Documents folder, where the program
# copies them from, unless they are there already. The probe stand-in shows the sample frames of
# stubs/frames, or the folder that PROBE_FRAMES names. Run it on a display, or under xvfb-run -a.
set -eu
cd "$(dirname "$0")/src"
dotnet build ZALDAVO.vbproj -c Release -v q -nologo
export MONO_IOMAP=all
# Under Mono the Documents folder is the home folder.
cp -n Template.txt Template.xls "$HOME"/
cd bin/Release/net48
exec mono ZALDAVO.exe "$@"
