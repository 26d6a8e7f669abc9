#!/usr/bin/env bash
# Starts the program under Mono (on a virtual display when there is none), after build.sh's setup and build.
exec bash "$(dirname "$0")/build.sh" start "$@"
