#!/usr/bin/env bash
# Builds the tests, recreates the test database, runs xunit under Mono and Xvfb,
# and ends with the line "N passed, N failed". Exits non-zero when anything failed.
set -uo pipefail
cd "$(dirname "$0")"
mkdir -p .data
xml=.data/test-results.xml
rm -f "$xml"
# The summary is printed however the run ends.
summary() {
  local rc=$? p=0 f=0 s=0 e=0
  if [ -s "$xml" ]; then
    total() { grep -o '<assembly [^>]*>' "$xml" | grep -o " $1=\"[0-9]*\"" | tr -dc '0-9\n' | awk '{n+=$1} END {print n+0}'; }
    p=$(total passed) f=$(total failed) s=$(total skipped) e=$(total errors)
    [ "$e" -gt 0 ] && echo "test.sh: $e errors outside tests (see $xml)" >&2
  else
    echo "test.sh: no test results ($xml)" >&2
  fi
  [ "$s" -gt 0 ] && echo "$p passed, $f failed, $s skipped" || echo "$p passed, $f failed"
  if [ "$rc" -eq 0 ] && { [ "$f" -gt 0 ] || [ "$e" -gt 0 ] || [ ! -s "$xml" ]; }; then rc=1; fi
  exit "$rc"
}
trap summary EXIT
fail() { echo "test.sh: $*" >&2; exit 1; }

dotnet build tests/SampleCRMApplication.Tests.vbproj -c Release -nologo || fail "build failed"
db=$(bash tools/db.sh --name) && [ -n "$db" ] || fail "no database name in src/AppMain.vb"
bash tools/db.sh --fresh "${db}_test" .data/test-connections.txt || fail "test database setup failed"
export CRM_CONNECTIONS_FILE=$PWD/.data/test-connections.txt

runner=
for fw in net48 net472 net462 net452; do
  f=${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/$fw/xunit.console.exe
  [ -f "$f" ] && { runner=$f; break; }
done
[ -n "$runner" ] || fail "xunit.runner.console 2.9.3 not found in the NuGet packages folder"
# Forms are opened one test at a time: Mono's Windows Forms wants a single UI thread. A dialog
# that no test answers would wait forever, so the run has a time limit.
timeout 1200 xvfb-run -a mono "$runner" tests/bin/Release/net48/SampleCRMApplication.Tests.dll -parallel none -xml "$xml" ||
  fail "the test runner reported failures (exit $?)"
