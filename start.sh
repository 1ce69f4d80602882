#!/bin/bash
# Builds the Release configuration and starts the program with the stand-in update server up;
# with no display it runs under xvfb-run.
cd "$(dirname "$0")" && bash build.sh Release || exit 1
run=()
[ -z "$DISPLAY" ] && run=(xvfb-run -a)
MONO_IOMAP=all bash stubs/update-server/serve "${run[@]}" mono BulkMailLoader/src/bin/Release/net48/BulkMailLoader.exe "$@"
