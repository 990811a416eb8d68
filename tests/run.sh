#!/usr/bin/env bash
# Builds the program and its tests, starts the licence-server stand-in on loopback, and runs the
# tests under Mono inside Xvfb. Needs MariaDB on 127.0.0.1:3306 set up by tests/mysql_setup.sql.
set -e
cd "$(dirname "$0")/.."
export MONO_IOMAP=all
dotnet build stubs/licence_server/licence_server.vbproj -v q -nologo
dotnet build tests/welvidor.Tests.vbproj -v q -nologo
mono stubs/licence_server/bin/Debug/net48/licence_server.exe 8731 >/dev/null 2>&1 &
server=$!
trap 'kill $server 2>/dev/null || true' EXIT
sleep 2
out=tests/bin/Debug/net48
set +e
(cd "$out" && xvfb-run -a mono xunit.console.exe welvidor.Tests.dll -parallel none -noshadow -xml results.xml)
rc=$?
set -e
python3 - "$out/results.xml" <<'PY'
import sys, xml.etree.ElementTree as ET
a = ET.parse(sys.argv[1]).getroot().find('assembly')
print(f"{a.get('passed')} passed, {a.get('failed')} failed, {a.get('skipped')} skipped")
PY
exit $rc
