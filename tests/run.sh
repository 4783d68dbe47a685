#!/usr/bin/env bash
# Builds the solution (Release) and runs the tests under Xvfb, in the program's culture and with
# Mono mapping the program's '\' paths. Arguments are passed to the xunit runner (e.g. -method ...).
set -euo pipefail
cd "$(dirname "$0")/.."
dotnet build DichiarazioniIntento2026.sln -c Release -nologo -v q -clp:ErrorsOnly
RUNNER="${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe"
LANG=it_IT.UTF-8 MONO_IOMAP=all xvfb-run -a -s "-screen 0 1280x1024x24" \
    mono "$RUNNER" tests/DichiarazioniIntento2026.Tests/bin/Release/net48/DichiarazioniIntento2026.Tests.dll \
    -noshadow -parallel none -xml tests/risultati.xml "$@"
