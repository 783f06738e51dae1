#!/bin/bash
# Builds haikuPK and its tests, starts the printer stand-in, and runs the tests with Mono's xunit
# console runner under Xvfb (1024x768x24).
set -e
top="$(cd "$(dirname "$0")/.." && pwd)"
dotnet build "$top/tests/haikuPK.Tests.vbproj" -nologo -v q
sh "$top/stubs/printer.sh" >/dev/null
cd "$top/tests/bin/Debug/net48"
FONTCONFIG_FILE="$top/stubs/fonts.conf" MONO_IOMAP=all MONO_MWF_SCALING=disable \
    xvfb-run -a -s "-screen 0 1024x768x24" mono xunit.console.exe haikuPK.Tests.dll -noappdomain -parallel none "$@"
