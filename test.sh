#!/bin/bash
# Builds everything and runs all the tests (the test database H0302KG_TEST is loaded by the tests themselves).
set -euo pipefail
cd "$(dirname "$0")"
dotnet build H0302KG.slnx -nologo -v q
cd tests/bin/Debug/net48
rc=0
MONO_IOMAP=all xvfb-run -a -s "-screen 0 1280x1024x24" mono xunit.console.exe Tests.dll -noappdomain -xml results.xml || rc=$?
python3 -c "
import xml.etree.ElementTree as E
a = E.parse('results.xml').getroot().find('assembly')
print(a.get('passed'), 'passed,', a.get('failed'), 'failed')"
exit $rc
