#!/bin/bash
# Starts MyFTPCloud Manager on this machine with what it needs: builds it and the connector stand-in,
# lays out the working folder run/ so that the program's C:\MyFTP_Cloud lands in one folder under Mono,
# serves the stand-in over HTTP on 127.0.0.1 for the first start's download, starts the FTP server
# (ftp://127.0.0.1:2121/, user "user", password "pass", folder run/ftp) and Xvfb where there is no display.
# Closing the program stops them all; rm -rf run/ starts afresh.
set -e
ROOT=$(cd "$(dirname "$0")/.." && pwd)
RUN=$ROOT/run
dotnet build -v q "$ROOT/src" >/dev/null
dotnet build -v q "$ROOT/stubs/MyFTPCloud_Connection" >/dev/null
mkdir -p "$RUN/C:" "$RUN/ftp" "$RUN/www"
ln -sfn '../C:\MyFTP_Cloud' "$RUN/C:/MyFTP_Cloud"
cp "$ROOT/stubs/MyFTPCloud_Connection/bin/Debug/net48/MyFTPCloud_Connection.exe" "$RUN/www/"
sed -i 's#[a-z]*://[^<]*/MyFTPCloud_Connection.exe#http://127.0.0.1:8421/MyFTPCloud_Connection.exe#' \
    "$ROOT/src/bin/Debug/net48/MyFTPCloud.exe.config"
trap 'kill $(jobs -p) 2>/dev/null; pkill -f MyFTPCloud_Connection.exe' EXIT
/usr/bin/python3 -m http.server --bind 127.0.0.1 --directory "$RUN/www" 8421 >/dev/null 2>&1 &
/usr/bin/python3 "$ROOT/stubs/ftp_server.py" 2121 "$RUN/ftp" user pass >/dev/null 2>&1 &
if [ -z "$DISPLAY" ]; then
    Xvfb :42 -screen 0 1600x900x24 >/dev/null 2>&1 &
    export DISPLAY=:42
fi
sleep 2
cd "$RUN" && MONO_IOMAP=all mono "$ROOT/src/bin/Debug/net48/MyFTPCloud.exe"
