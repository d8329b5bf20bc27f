#!/usr/bin/env bash
# Builds everything and runs the tests under Mono and Xvfb against a fresh test database.
#   bash scripts/test.sh [dotnet test arguments, e.g. --filter DataLayerTests]
set -euo pipefail
cd "$(dirname "$0")/.."
export MONO_IOMAP=all
exec 9>/tmp/torrivo-test.lock
flock 9
bash scripts/db.sh torrivo_test
mysql -uroot torrivo_test < tests/TorriVo.Tests/SmallMarket.sql
dotnet build TorriVo.slnx -nologo -v:q
xvfb-run -a dotnet test tests/TorriVo.Tests/TorriVo.Tests.vbproj --no-build -nologo --blame-hang-timeout 3min --blame-hang-dump-type none "$@"
