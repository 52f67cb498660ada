#!/bin/bash
# Builds MT1205, the stand-ins and the tests, then runs the tests under Xvfb against a test
# database made fresh from db/.
set -e
cd "$(dirname "$0")/.."
bash db/start.sh
psql -h 127.0.0.1 -p 54321 -U postgres -d postgres -qc "DROP DATABASE IF EXISTS mt1205_test"
bash db/start.sh mt1205_test
dotnet build tests/MT1205.Tests -v q -nologo
export FONTCONFIG_FILE="$PWD/fonts.conf"
cd tests/MT1205.Tests/bin/Debug/net48
set +e
timeout 1200 xvfb-run -a -s "-screen 0 1280x1024x24" mono --debug xunit.console.exe MT1205.Tests.dll -noshadow -noappdomain -parallel none | tee /tmp/mt1205-tests.log
status=${PIPESTATUS[0]}
sed -n 's/.*Total: \([0-9]*\), Errors: \([0-9]*\), Failed: \([0-9]*\), Skipped: \([0-9]*\).*/\1 \2 \3 \4/p' /tmp/mt1205-tests.log |
  awk '{ printf "tests: %d passed, %d failed, %d skipped\n", $1 - $2 - $3 - $4, $2 + $3, $4 }'
exit $status
