#!/bin/sh
# Builds DaltaTo, its stand-ins and the tests, then runs the tests under Mono inside Xvfb, with a
# scratch HOME (so a registry of their own), the Windows variables that the start command sets, and
# no input (so a prompt of the REG.EXE stand-in gets no answer).
set -e
cd "$(dirname "$0")/.."
root=$(pwd)
for project in stubs/Launcher/Launcher.vbproj stubs/Setup/Setup.vbproj stubs/Reg/Reg.vbproj tests/DaltaTo.Tests.vbproj; do
    dotnet build "$project" -nologo -v q >/dev/null
done
runner=$(dotnet nuget locals global-packages -l | sed 's/^global-packages: //')/xunit.runner.console/2.9.3/tools/net472/xunit.console.exe
export PATH="$root/stubs/Reg:$PATH" HOME="$(mktemp -d)"
export temp="$HOME/temp" userprofile="$HOME" appdata="$HOME" username=tester ICA_FARMS="$HOME/farms" MONO_IOMAP=all
mkdir -p "$temp" "$ICA_FARMS"
mono stubs/Setup/bin/Debug/net48/Setup.exe "$root/stubs/Launcher/bin/Debug/net48/Launcher.exe"
xvfb-run -a mono "$runner" tests/bin/Debug/net48/DaltaTo.Tests.dll -parallel none -noshadow "$@" </dev/null
