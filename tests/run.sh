#!/bin/bash
# Builds the program, the connector stand-in and the tests, starts the FTP server (stubs/ftp_server.py) and
# an HTTP server for the first start's download on 127.0.0.1, and runs each test in a process and a
# working folder of its own (Form1's background threads live as long as their process; C:\MyFTP_Cloud is
# laid out as stubs/start.sh does), under Xvfb where there is no display. Ends with "N passed, N failed".
set -e
ROOT=$(cd "$(dirname "$0")/.." && pwd)
dotnet build -v q "$ROOT/tests" >/dev/null
WORK=$(mktemp -d)
mkdir "$WORK/ftp" "$WORK/www"
export MYFTP_CONNECTOR=$ROOT/stubs/MyFTPCloud_Connection/bin/Debug/net48/MyFTPCloud_Connection.exe
cp "$MYFTP_CONNECTOR" "$WORK/www/"
export MYFTP_FTP=ftp://127.0.0.1:2131/ MYFTP_FTP_DIR=$WORK/ftp
export MYFTP_DOWNLOAD=http://127.0.0.1:8431/MyFTPCloud_Connection.exe
trap 'kill $(jobs -p) 2>/dev/null; rm -rf "$WORK"' EXIT
/usr/bin/python3 "$ROOT/stubs/ftp_server.py" 2131 "$WORK/ftp" user pass >/dev/null 2>&1 &
/usr/bin/python3 -m http.server --bind 127.0.0.1 --directory "$WORK/www" 8431 >/dev/null 2>&1 &
if [ -z "$DISPLAY" ]; then
    Xvfb :43 -noreset -screen 0 1600x900x24 >/dev/null 2>&1 &
    export DISPLAY=:43
fi
sleep 2
XUNIT=$(ls ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe)
passed=0
failed=0
for test in $(grep -h -A1 '<Fact>' "$ROOT"/tests/*.vb | grep -o 'Sub [A-Za-z]*' | cut -c5-); do
    mkdir -p "$WORK/$test/C:"
    ln -s '../C:\MyFTP_Cloud' "$WORK/$test/C:/MyFTP_Cloud"
    MYFTP_WORK=$WORK/$test MONO_IOMAP=all timeout 120 mono "$XUNIT" "$ROOT/tests/bin/Debug/net48/MyFTPCloud.Tests.dll" \
        -method "*.$test" -nologo -noshadow -appdomains denied > "$WORK/$test.log" 2>&1 || true
    out=$(cat "$WORK/$test.log")
    pkill -f MyFTPCloud_Connection.exe || true
    echo "$out" | grep -v -E '^\s+at |^$' | grep -v -E '^\s*\[(ERROR|WARN)\]' || true
    total=$(echo "$out" | grep -o 'Total: [0-9]*' | tail -1 | grep -o '[0-9]*' || echo 0)
    bad=$(echo "$out" | grep -o 'Failed: [0-9]*' | tail -1 | grep -o '[0-9]*' || echo 1)
    errors=$(echo "$out" | grep -o 'Errors: [0-9]*' | tail -1 | grep -o '[0-9]*' || echo 1)
    [ "${total:-0}" -gt 0 ] || bad=1
    passed=$((passed + ${total:-0} - ${bad:-1}))
    failed=$((failed + ${bad:-1} + ${errors:-0}))
done
echo "$passed passed, $failed failed"
[ "$failed" -eq 0 ]
