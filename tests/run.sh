#!/usr/bin/env bash
# Builds ValteDex and its tests, then runs the tests under Mono on a display: Xvfb's when
# DISPLAY is unset. Installs mono-complete and xvfb from Debian's packages where they are missing.
set -eo pipefail
cd "$(dirname "$0")/.."
if ! command -v mono >/dev/null || ! command -v xvfb-run >/dev/null; then
    apt-get update && DEBIAN_FRONTEND=noninteractive apt-get install -y mono-complete xvfb xauth
fi
[ -n "$DISPLAY" ] || exec xvfb-run -a bash tests/run.sh
dotnet build tests/ValteDex.Tests.vbproj -c Release
# Load opens the runner's first argument as a session file, from the test folder: hence a full path.
MONO_IOMAP=all mono "${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net472/xunit.console.exe" \
    "$PWD/tests/bin/Release/net48/ValteDex.Tests.dll" -parallel none |
    awk '{ print } / Total: / { gsub(",", ""); print $3 - $5 - $7 - $9 " passed, " $5 + $7 " failed" }'
