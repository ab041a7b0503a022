#!/bin/bash
# Builds both programs, the stand-ins in stubs/ and the tests; "./build.sh test" then runs the tests
# under Mono and Xvfb.
set -euo pipefail
cd "$(dirname "$0")"
CONF=${CONF:-Release}
dotnet build tests/elbeVio.Tests/elbeVio.Tests.vbproj -c "$CONF" -nologo -v q
dotnet build stubs/melreVioTimer/melreVioTimer.vbproj -c "$CONF" -nologo -v q
# The kitchen timer's stand-in goes where elbeVio starts it (App.Path).
cp stubs/melreVioTimer/bin/"$CONF"/net48/melreVioTimer.exe elbeVio/bin/"$CONF"/net48/
if [ "${1:-}" = "test" ]; then
  RUNNER=$(ls ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe)
  OUT=$PWD/tests/elbeVio.Tests/bin/$CONF/net48
  export MONO_IOMAP=all
  # The users' culture and the .NET Framework 4 key, as run.sh sets them.
  unset LC_ALL; export LANG=cs_CZ.UTF-8
  mkdir -p "${MONO_REGISTRY_PATH:-/etc/mono/registry}/LocalMachine/software/microsoft/.netframework/v4.0.30319/skus/.netframework,version=v4.0"
  # Each test class runs in a process of its own: the program keeps its state in modules and in the
  # forms' default instances, as one run of the program does.
  RC=0
  rm -f "$OUT"/results-*.xml
  for CLASS in $(sed -n 's/^Public Class \([A-Za-z]*Tests\)$/\1/p' tests/elbeVio.Tests/*.vb); do
    (cd "$OUT" && timeout 600 xvfb-run -a -s "-screen 0 1280x1024x24" mono "$RUNNER" elbeVio.Tests.dll -noshadow -parallel none -appdomains denied -class "elbeVio.Tests.$CLASS" -xml "results-$CLASS.xml") || true
    # Mono may crash in a finalizer at exit after the results are written: the results decide.
    [ -f "$OUT/results-$CLASS.xml" ] || { RC=1; echo "$CLASS: no results (the run did not finish)"; }
  done
  python3 - "$OUT" <<'PY' || RC=1
import glob, sys, xml.etree.ElementTree as ET
p = f = s = 0
for name in glob.glob(sys.argv[1] + '/results-*.xml'):
    for a in ET.parse(name).getroot().iter('assembly'):
        p += int(a.get('passed')); f += int(a.get('failed')) + int(a.get('errors', 0)); s += int(a.get('skipped'))
print('%d passed, %d failed, %d skipped' % (p, f, s))
sys.exit(1 if f else 0)
PY
  exit $RC
fi
