#!/usr/bin/env bash
# Starts TransSim under Mono from the build output (build first with test.sh or dotnet build src).
# Like an installer, it puts the shipped database into the program's data folder when none is there yet.
set -u
here="$(cd "$(dirname "$0")" && pwd)"
bin="$here/src/bin/Debug/net48"
data="${XDG_DATA_HOME:-$HOME/.local/share}/TransSim 2.1"
mkdir -p "$data"
[ -f "$data/TransSim.sqlite" ] || cp "$bin/TransSim.sqlite" "$data/TransSim.sqlite"
# Mono has no culture for LANG=C; the program starts in German then (the start screen switches to French).
case "${LANG:-C}" in C|C.*|POSIX) export LANG=de_CH.UTF-8 ;; esac
cd "$bin"
MONO_IOMAP=all exec mono TransSim.exe "$@"
