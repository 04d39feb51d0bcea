#!/usr/bin/env bash
# Builds the program and its tests, then runs the tests under Mono (Xvfb gives the forms a display).
set -euo pipefail
cd "$(dirname "$0")/.."
dotnet build tests/midabex.Tests.vbproj -nologo -v:q
runner=$(ls -d "${NUGET_PACKAGES:-$HOME/.nuget/packages}"/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe)
export MONO_IOMAP=all
set +e
xvfb-run -a mono "$runner" tests/bin/Debug/net48/midabex.Tests.dll -noshadow -xml tests/bin/results.xml "$@"
rc=$?
set -e
python3 - <<'PY'
import xml.etree.ElementTree as ET
a = ET.parse('tests/bin/results.xml').getroot().find('assembly')
n = lambda k: int(a.get(k) or 0)
print(f"{n('passed')} passed, {n('failed') + n('errors')} failed")
PY
exit $rc
