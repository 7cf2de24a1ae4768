#!/usr/bin/env bash
# Builds everything, starts the site (./start.sh), runs the tests against it, then stops it.
cd "$(dirname "$0")"
./start.sh || { ./stop.sh; exit 1; }
dotnet test tests/Page.Tests.vbproj -nologo 2>&1 | tee .run/test.log
rc=${PIPESTATUS[0]}
./stop.sh
# dotnet test's summary, as "N passed, N failed".
summary=$(grep -E "^(Passed|Failed)! " .run/test.log | tail -1)
if [ -n "$summary" ]; then
    echo "$(sed -E 's/.*Passed: *([0-9]+).*/\1/' <<<"$summary") passed, $(sed -E 's/.*Failed: *([0-9]+).*/\1/' <<<"$summary") failed"
fi
exit "$rc"
