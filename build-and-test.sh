#!/usr/bin/env bash
# Builds both programs and the tests, then runs the tests under Mono and Xvfb.
set -euo pipefail
cd "$(dirname "$0")"
export MONO_IOMAP=all
dotnet build tests/tests.vbproj -nologo -v q
cd tests/bin/Debug/net48
xvfb-run -a mono xunit.console.exe tests.dll -noshadow -parallel none
