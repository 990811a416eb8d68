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
# The runner is the process here: it gets the program's finalizer-thread policy (src/app.config).
grep -q legacyUnhandledExceptionPolicy "$out/xunit.console.exe.config" ||
  sed -i 's#<runtime>#<runtime><legacyUnhandledExceptionPolicy enabled="1" />#' "$out/xunit.console.exe.config"
set +e
rm -f "$out/results.xml"
(cd "$out" && xvfb-run -a mono xunit.console.exe welvidor.Tests.dll -parallel none -noshadow -noappdomain -xml results.xml) | tee "$out/console.log"
set -e
# The closing line in the plain form: from the runner's summary "Total: T, Errors: E, Failed: F, Skipped: S".
python3 - "$out/console.log" <<'PY'
import re, sys
m = re.search(r"Total: (\d+), Errors: (\d+), Failed: (\d+), Skipped: (\d+)", open(sys.argv[1], errors="replace").read())
t, e, f, s = map(int, m.groups()) if m else (1, 1, 0, 0)
print(f"{t - f - s - e} passed, {f + e} failed, {s} skipped")
sys.exit(0 if m and f + e == 0 else 1)
PY
