#!/usr/bin/env bash
# Builds the program and its tests, then runs the tests under Mono (Xvfb gives the forms a display).
set -euo pipefail
cd "$(dirname "$0")/.."
dotnet build tests/midabex.Tests.vbproj -nologo -v:q
runner=$(ls -d "${NUGET_PACKAGES:-$HOME/.nuget/packages}"/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe)
export MONO_IOMAP=all
rm -f tests/bin/results.xml
timeout 1800 xvfb-run -a mono "$runner" tests/bin/Debug/net48/midabex.Tests.dll -noshadow -xml tests/bin/results.xml "$@" || true
# The totals decide: Mono may still stumble while it unloads the test domain after the last test.
python3 - <<'PY'
import sys, xml.etree.ElementTree as ET
a = ET.parse('tests/bin/results.xml').getroot().find('assembly')
n = lambda k: int(a.get(k) or 0)
failed = n('failed') + n('errors')
print(f"{n('passed')} passed, {failed} failed")
sys.exit(1 if failed or not n('passed') else 0)
PY
