#!/usr/bin/env bash
# Builds everything and runs the tests under Mono and Xvfb against a fresh test database.
#   bash scripts/test.sh [dotnet test arguments, e.g. --filter DataLayerTests]
# Without arguments each test class runs in a test host of its own (the classes share the
# program's globals and open forms, which one class may leave behind).
set -euo pipefail
cd "$(dirname "$0")/.."
export MONO_IOMAP=all
# One X server for the whole run: starting one per class raced with the last one's exit.
if [ -z "${TORRIVO_XVFB:-}" ]; then TORRIVO_XVFB=1 exec xvfb-run -a bash "$0" "$@"; fi
exec 9>/tmp/torrivo-test.lock
flock 9
bash scripts/db.sh torrivo_test
mysql -uroot torrivo_test < tests/TorriVo.Tests/SmallMarket.sql
dotnet build TorriVo.slnx -nologo -v:q
# The tests run in their output folder; the program's C:\DORVANEX is the folder C:/DORVANEX there.
mkdir -p tests/TorriVo.Tests/bin/Debug/net48/C:/DORVANEX
run() {
  dotnet test tests/TorriVo.Tests/TorriVo.Tests.vbproj --no-build -nologo --blame-hang-timeout 3min --blame-hang-dump-type none "$@"
}
if [ $# -gt 0 ]; then run "$@"; exit; fi
rc=0
for c in $(sed -nE 's/^Public Class (\w+Tests)\b.*/\1/p' tests/TorriVo.Tests/*.vb | sort); do
  run --filter "FullyQualifiedName~TorriVo.Tests.$c." || rc=1
done
exit $rc
