#!/usr/bin/env bash
# Starts FirstNote under Mono (under Xvfb where there is no display), with its update check
# pointed at the update server stand-in, which serves stubs/update-server/vrs.txt on 127.0.0.1.
set -e
cd "$(dirname "$0")"
out=src/bin/Release/net48
[ -f $out/FirstNote.exe ] || dotnet build src/FirstNote.vbproj -c Release
port=${UPDATE_PORT:-8765}
python3 -m http.server "$port" --bind 127.0.0.1 --directory "${UPDATE_DIR:-stubs/update-server}" >/dev/null 2>&1 &
server=$!
trap 'kill $server' EXIT
until (exec 3<>/dev/tcp/127.0.0.1/$port) 2>/dev/null; do sleep 0.2; done
sed -i "s#<value>http[^<]*</value>#<value>http://127.0.0.1:$port/vrs.txt</value>#" $out/FirstNote.exe.config
export MONO_IOMAP=all
if [ -n "$DISPLAY" ]; then mono $out/FirstNote.exe; else xvfb-run -a mono $out/FirstNote.exe; fi
