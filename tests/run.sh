#!/bin/bash
# Builds TaskDoctor, its stand-ins and its tests, and runs the tests under Mono on a display of
# their own. LANG=C makes the system's language the invariant one that the language test expects.
set -e
cd "$(dirname "$0")/.."
dotnet build tests/TaskDoctor.Tests.vbproj
runner=${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe
MONO_IOMAP=all LANG=C.UTF-8 xvfb-run -a -s "-screen 0 1280x1024x24" mono "$runner" tests/bin/Debug/net48/TaskDoctor.Tests.dll -noshadow
