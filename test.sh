#!/usr/bin/env bash
# Builds everything and runs the tests (NUnit 3 under Mono, in a virtual X display when there is none).
set -euo pipefail
cd "$(dirname "$0")"
./build.sh
export MONO_IOMAP=all
runner=~/.nuget/packages/nunit.consolerunner/3.16.3/tools/nunit3-console.exe
x=(); [ -n "${DISPLAY:-}" ] || x=(xvfb-run -a -s "-screen 0 1280x1024x24")
# A home of its own, so that no settings left by earlier runs (Mono's file dialog remembers its
# last folder in ~/.mono) change what the tests see.
home=$(mktemp -d)
rc=0
HOME=$home "${x[@]}" mono "$runner" tests/bin/tests.exe --inprocess --workers=0 --noresult "$@" | tee /tmp/honitest.log || rc=$?
sed -n 's/.*Test Count: [0-9]*, Passed: \([0-9]*\), Failed: \([0-9]*\).*/\1 passed, \2 failed/p' /tmp/honitest.log
rm -rf "$home"
exit $rc
