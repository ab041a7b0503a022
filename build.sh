#!/bin/bash
# Builds both programs, the stand-ins in stubs/ and the tests; "./build.sh test" then runs the tests
# under Mono and Xvfb.
set -euo pipefail
cd "$(dirname "$0")"
CONF=${CONF:-Release}
dotnet build tests/elbeVio.Tests/elbeVio.Tests.vbproj -c "$CONF" -nologo -v q
dotnet build stubs/PackServer/PackServer.vbproj -c "$CONF" -nologo -v q
dotnet build stubs/melreVioTimer/melreVioTimer.vbproj -c "$CONF" -nologo -v q
# The kitchen timer's stand-in goes where elbeVio starts it (App.Path).
cp stubs/melreVioTimer/bin/"$CONF"/net48/melreVioTimer.exe 001_elbeVio/src/bin/"$CONF"/net48/
if [ "${1:-}" = "test" ]; then
  RUNNER=$(ls ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe)
  OUT=tests/elbeVio.Tests/bin/$CONF/net48
  export MONO_IOMAP=all
  set +e
  xvfb-run -a -s "-screen 0 1280x1024x24" mono "$RUNNER" "$OUT/elbeVio.Tests.dll" -noshadow -parallel none -xml "$OUT/results.xml"
  RC=$?
  set -e
  python3 - "$OUT/results.xml" <<'PY'
import sys, xml.etree.ElementTree as ET
a = ET.parse(sys.argv[1]).getroot().find('assembly')
print('%s passed, %s failed, %s skipped' % (a.get('passed'), int(a.get('failed')) + int(a.get('errors', 0)), a.get('skipped')))
PY
  exit $RC
fi
