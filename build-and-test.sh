#!/usr/bin/env bash
# Builds both programs and the tests, then runs the tests under Mono and Xvfb, one runner a test
# class (each screen's tests start in a program of their own, as the program starts).
set -uo pipefail
cd "$(dirname "$0")"
export MONO_IOMAP=all
dotnet build tests/tests.vbproj -nologo -v q || exit 1
cd tests/bin/Debug/net48
# One X server for all the runners, started once and never reset between them. The tests run in
# the runner's own domain: Mono can hang unloading a test domain whose timer thread still works.
xvfb-run -a -s "-screen 0 1280x1024x24 -noreset" bash -c '
status=0
run() { timeout -k 30 600 mono xunit.console.exe tests.dll -noshadow -noappdomain -parallel none -class "$class"; }
for f in ../../../*Tests.vb; do
  class="Tests.$(basename "$f" .vb)"
  run; rc=$?
  # A runner ended by a signal or the timeout (libgdiplus can free a font twice when the finalizer
  # thread deletes fonts while the UI thread makes them; Mono may then hang) runs its class once more.
  if [ $rc -ge 124 ]; then
    echo "The runner of $class ended with $rc: once more."
    run; rc=$?
  fi
  [ $rc -eq 0 ] || status=1
done
exit $status'
