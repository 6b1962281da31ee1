#!/usr/bin/env bash
# The one build-and-test command: builds everything, starts the stand-ins on 127.0.0.1,
# runs the xunit tests under Xvfb and Mono, stops the stand-ins, and prints "N passed, N failed".
set -u
cd "$(dirname "$0")/.."
ROOT=$PWD
export MONO_IOMAP=all
flock /tmp/eqms-build.lock dotnet build EQMS.slnx -nologo -v q -clp:ErrorsOnly || { echo "0 passed, 1 failed"; exit 1; }
RUN=$ROOT/run/test; rm -rf "$RUN"; mkdir -p "$RUN"
PIDS=""
cleanup() { for p in $PIDS; do kill "$p" 2>/dev/null; done; }
trap cleanup EXIT
# SQL Server stand-in on 127.0.0.1:14333, database EQMS loaded from the shipped schema script.
SQLSRV=stubs/SqlServer/bin/Debug/SqlServer.exe
mono $SQLSRV --data "$RUN/sqldata" --load EQMS src/DB/EQMS.sql >"$RUN/schema.log" 2>&1 || { cat "$RUN/schema.log"; echo "0 passed, 1 failed"; exit 1; }
mono $SQLSRV --data "$RUN/sqldata" --port 14333 >"$RUN/sqlserver.log" 2>&1 &
PIDS="$PIDS $!"
for i in $(seq 50); do (echo >/dev/tcp/127.0.0.1/14333) 2>/dev/null && break; sleep 0.2; done
# FTP server for the attachment jobs (Debian's python3-pyftpdlib): ftp://127.0.0.1:2121, user eqms/eqms.
mkdir -p "$RUN/ftp"
/usr/bin/python3 -m pyftpdlib -i 127.0.0.1 -p 2121 -u eqms -P eqms -d "$RUN/ftp" -w >"$RUN/ftp.log" 2>&1 &
PIDS="$PIDS $!"
for i in $(seq 50); do (echo >/dev/tcp/127.0.0.1/2121) 2>/dev/null && break; sleep 0.2; done
XUNIT=$(ls -d ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe)
xvfb-run -a -s "-screen 0 1280x1024x24" timeout -k 10 "${XUNIT_TIMEOUT:-1500}" mono "$XUNIT" tests/EQMS.Tests/bin/Debug/EQMS.Tests.dll -xml "$RUN/results.xml" -parallel none ${XUNIT_ARGS:-} | tee "$RUN/xunit.log"
line=$(grep -E 'Total: [0-9]+' "$RUN/xunit.log" | tail -1)
total=$(echo "$line" | sed -E 's/.*Total: ([0-9]+).*/\1/')
errors=$(echo "$line" | sed -E 's/.*Errors: ([0-9]+).*/\1/')
failed=$(echo "$line" | sed -E 's/.*Failed: ([0-9]+).*/\1/')
skipped=$(echo "$line" | sed -E 's/.*Skipped: ([0-9]+).*/\1/')
if [ -z "$line" ]; then echo "0 passed, 1 failed"; exit 1; fi
passed=$((total - failed - skipped))
failed=$((failed + errors))
echo "$passed passed, $failed failed"
[ "$failed" -eq 0 ] && [ "$passed" -gt 0 ]
