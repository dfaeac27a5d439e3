#!/usr/bin/env bash
# Builds every part and runs all tests under Mono. Needs an X server in DISPLAY (Xvfb) for the
# WinForms tests; .ci/run starts one. Ends with the line "N passed, N failed".
set -u
cd "$(dirname "$0")"
export MONO_IOMAP=all
dotnet build Comercial.sln -nologo -v:q || exit 1
runner=$(dotnet nuget locals global-packages -l | sed 's/^global-packages: //')xunit.runner.console/2.9.3/tools/net48
rm -rf TestResults && mkdir -p TestResults/runner
# The C# tests host the PRINOVIO service in the runner's process: the runner gets the runtime
# setting of the service's host (004's App.config), which outlives Mono's missing OLE DB.
# The VB tests run in it too: a dialog of 001 shown with ShowDialog and never disposed is finalized
# by Mono's WinForms, which lays out its owner, whose fonts the finalizer may have freed first; the
# GDI+ error in the finalizer thread must not end the runner after the last test.
cp "$runner"/* TestResults/runner/
sed -i 's#<runtime>#<runtime><legacyUnhandledExceptionPolicy enabled="1" />#' TestResults/runner/xunit.console.exe.config
# The SQL Server stand-in (stubs/SqlServer) on 127.0.0.1,14330 with a fresh data folder and the login
# sa/Prueba.01 and the try data of Prueba.sql (day-first dates, as the Spanish-language server the program writes them for), for the tests that reach the program's databases through SQLSERVER_INSTANCE.
sqldata=$(mktemp -d)
dotnet stubs/SqlServer/bin/Debug/SqlServerStandIn.dll --host 127.0.0.1 --port 14330 --data "$sqldata" --script stubs/SqlServer/Prueba.sql --user sa --password Prueba.01 --dateformat dmy >TestResults/sqlserver.log 2>&1 &
sqlserver=$!
trap 'kill $sqlserver 2>/dev/null; rm -rf "$sqldata"' EXIT
for _ in $(seq 1 100); do (exec 3<>/dev/tcp/127.0.0.1/14330) 2>/dev/null && break; sleep 0.2; done
export SQLSERVER_INSTANCE="127.0.0.1,14330"
status=0
# A window left open by a failing job must not hold the run: each runner has a time limit.
timeout 1500 mono TestResults/runner/xunit.console.exe tests/VbTests/bin/Debug/VbTests.dll -parallel none -noappdomain -xml TestResults/VbTests.xml || status=1
timeout 900 mono TestResults/runner/xunit.console.exe tests/CsTests/bin/Debug/CsTests.dll -parallel none -xml TestResults/CsTests.xml || status=1
python3 - <<'PY'
import glob, xml.etree.ElementTree as ET
p = f = 0
for x in glob.glob('TestResults/*.xml'):
    for a in ET.parse(x).getroot().iter('assembly'):
        p += int(a.get('passed', 0)); f += int(a.get('failed', 0)) + int(a.get('errors', 0))
print(f'{p} passed, {f} failed')
PY
exit $status
