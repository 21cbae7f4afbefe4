#!/bin/bash
# Builds the solution and runs the tests under Mono: ./run-tests.sh
set -e
cd "$(dirname "$0")"
dotnet build LORVODOR.slnx -v q -nologo
# PostgreSQL and the SQL Server stand-in, started when not running and stopped at the end if started here.
ETAT=${PGDATA_DIR:-/tmp/lorvodor-pg}.started
[ -f "$ETAT" ] || trap "bash '$PWD/stubs/TdsServer/pg-stop.sh'" EXIT
bash stubs/TdsServer/pg-start.sh
export MONO_IOMAP=all
XUNIT=$(ls ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net472/xunit.console.exe)
cd tests/LORVODOR.Tests/bin/Debug
set +e
mono "$XUNIT" LORVODOR.Tests.dll -xml /tmp/lorvodor-tests.xml
rc=$?
set -e
python3 - <<'PY'
import xml.etree.ElementTree as E
a = E.parse('/tmp/lorvodor-tests.xml').getroot().find('assembly')
print(f"{a.get('passed')} passed, {a.get('failed')} failed, {a.get('skipped')} skipped")
PY
exit $rc
