#!/bin/sh
# Builds DaltaTo and the ICA client stand-ins in stubs/, registers the stand-ins as the installed
# client and puts the REG.EXE stand-in on PATH, then starts DaltaTo under Mono with the Windows
# variables that it reads.
set -e
cd "$(dirname "$0")"
root=$(pwd)
for project in src/DaltaTo.vbproj stubs/Launcher/Launcher.vbproj stubs/Setup/Setup.vbproj stubs/Reg/Reg.vbproj; do
    dotnet build "$project" -nologo -v q >/dev/null
done
mono stubs/Setup/bin/Debug/net48/Setup.exe "$root/stubs/Launcher/bin/Debug/net48/Launcher.exe"
export PATH="$root/stubs/Reg:$PATH"
export temp="${temp:-${TMPDIR:-/tmp}}" userprofile="$HOME" appdata="$HOME/.config" username="$(id -un)" MONO_IOMAP=all
exec mono src/bin/Debug/net48/DaltaTo.exe "$@"
