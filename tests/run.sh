#!/usr/bin/env bash
# Builds the solution and runs the xunit tests under Mono inside Xvfb. Needs the DSN "renvorix"
# (ODBCINI) that .ci/run sets up; prints 'N passed, N failed' last.
set -uo pipefail
cd "$(dirname "$0")/.."
export MONO_IOMAP=all
dotnet build renvorix.slnx -nologo -v q -clp:ErrorsOnly || exit 1
runner=$(ls ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe)
xvfb-run -a -s "-screen 0 1280x900x24" mono "$runner" tests/renvorix.Tests/bin/Debug/net48/renvorix.Tests.dll -noshadow -xml /tmp/renvorix-tests.xml | tee /tmp/renvorix-tests.log
status=${PIPESTATUS[0]}
python3 - <<'PY'
import xml.etree.ElementTree as E
a = E.parse('/tmp/renvorix-tests.xml').getroot().find('assembly')
print(f"{int(a.get('passed'))} passed, {int(a.get('failed')) + int(a.get('errors', 0))} failed")
PY
exit $status
