#!/usr/bin/env bash
# Builds both programs and the tests, then runs the tests under Mono and Xvfb, one runner a test
# class (each screen's tests start in a program of their own, as the program starts).
set -uo pipefail
cd "$(dirname "$0")"
export MONO_IOMAP=all
dotnet build tests/tests.vbproj -nologo -v q || exit 1
cd tests/bin/Debug/net48
# One X server for all the runners, started once.
xvfb-run -a bash -c '
status=0
for f in ../../../*Tests.vb; do
  mono xunit.console.exe tests.dll -noshadow -parallel none -class "Tests.$(basename "$f" .vb)" || status=1
done
exit $status'
