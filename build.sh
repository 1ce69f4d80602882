#!/bin/bash
# Installs what this machine lacks (Mono, Xvfb, nginx and socat from Debian's packages), then builds
# the program and the stand-in setup file in the configuration given (Debug by default).
set -e
cd "$(dirname "$0")"
if ! command -v mono > /dev/null || ! command -v xvfb-run > /dev/null || ! command -v nginx > /dev/null \
    || ! command -v socat > /dev/null; then
    apt-get update
    DEBIAN_FRONTEND=noninteractive apt-get install -y mono-complete xvfb nginx-light socat
fi
for project in stubs/SetupStub BulkMailLoader/src; do
    dotnet build -nologo -v q -c "${1:-Debug}" "$project"
done
