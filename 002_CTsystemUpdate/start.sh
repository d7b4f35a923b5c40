#!/usr/bin/env bash
# Builds the updater and runs it end to end against the stand-in update server (stubs/UpdateServer),
# which serves the stand-in main program (stubs/iStrategy). The updater runs in
# 002_CTsystemUpdate/run/, prepared anew each time. PORT sets the server's port (default 8731).
set -euo pipefail
cd "$(dirname "$0")/.."
port=${PORT:-8731}
run=002_CTsystemUpdate/run

for project in 002_CTsystemUpdate/src/CTsystemUpdate.vbproj stubs/UpdateServer/UpdateServer.vbproj stubs/iStrategy/iStrategy.vbproj; do
    dotnet build -nologo -v q "$project"
done

rm -rf "$run"
mkdir -p "$run/CTBackup"
cp -r 002_CTsystemUpdate/src/bin/Debug/net48/. "$run/"
printf 'G' > "$run/UpdateControl.txt"
printf 'V2.0 is here\r\nFaster start|New strategy list|Fixed the chart colours' > "$run/iStrategyVersion.txt"
printf 'the old iStrategy.exe' > "$run/CTBackup/iStrategy.exe"
sed -i "s|key=\"get_last_app\" value=\"[^\"]*\"|key=\"get_last_app\" value=\"http://127.0.0.1:$port/api/data_import/get_last_app\"|" "$run/CTsystemUpdate.exe.config"

mono stubs/UpdateServer/bin/Debug/net48/UpdateServer.exe "$port" stubs/iStrategy/bin/Debug/net48/iStrategy.exe &
server=$!
trap 'kill $server 2>/dev/null || true' EXIT
sleep 2

if [ -n "${DISPLAY:-}" ]; then
    MONO_IOMAP=all mono "$run/CTsystemUpdate.exe"
else
    MONO_IOMAP=all xvfb-run -a mono "$run/CTsystemUpdate.exe"
fi
sleep 1
echo "UpdateControl.txt: $(sed "s/^\xEF\xBB\xBF//" "$run/UpdateControl.txt")"
cat "$run/iStrategy.log" 2>/dev/null || echo "iStrategy.exe did not start"
