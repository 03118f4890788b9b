#!/usr/bin/env bash
# Starts one program of the suite under Mono: bash run.sh ShellSettings (or SS3shell, WatchDog3, ...).
set -eu
cd "$(dirname "$0")"
exe=$(ls -d "$PWD"/*/src/bin/Debug/net48/"$1".exe); shift
export MONO_IOMAP=all
# The forms' Microsoft Sans Serif drawn as Liberation Sans, at the size they were designed for.
export FONTCONFIG_FILE="$PWD/fonts.conf"
if [ -z "${DISPLAY:-}" ]; then exec xvfb-run -a mono "$exe" "$@"; fi
exec mono "$exe" "$@"
