#!/usr/bin/env bash
# Builds every part and runs all tests under Mono. Needs an X server in DISPLAY (Xvfb) for the
# WinForms tests; .ci/run starts one. Ends with the line "N passed, N failed".
set -u
cd "$(dirname "$0")"
export MONO_IOMAP=all
dotnet build Comercial.sln -nologo -v:q || exit 1
runner=$(dotnet nuget locals global-packages -l | sed 's/^global-packages: //')xunit.runner.console/2.9.3/tools/net48/xunit.console.exe
mkdir -p TestResults
status=0
for t in VbTests CsTests; do
  mono "$runner" tests/$t/bin/Debug/$t.dll -parallel none -noappdomain -xml TestResults/$t.xml || status=1
done
python3 - <<'PY'
import glob, xml.etree.ElementTree as ET
p = f = 0
for x in glob.glob('TestResults/*.xml'):
    for a in ET.parse(x).getroot().iter('assembly'):
        p += int(a.get('passed', 0)); f += int(a.get('failed', 0)) + int(a.get('errors', 0))
print(f'{p} passed, {f} failed')
PY
exit $status
