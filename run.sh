#!/bin/sh
# Starts the program under Mono (builds nothing; build first as the README says). Puts the
# stand-ins of stubs/ (notepad.exe and xdg-open, both showing files in stubs/Viewer) first on
# PATH and sets MONO_IOMAP=all for the code's backslash paths. Arguments go to the program.
here="$(cd "$(dirname "$0")" && pwd)"
PATH="$here/stubs:$PATH" MONO_IOMAP=all exec mono "$here/src/bin/Debug/net48/IxtaVan.exe" "$@"
