#!/usr/bin/env bash
# ./run.sh        starts the stand-in server, then Launcher.exe, which starts PELDEVIO.NET.exe
# ./run.sh main   starts the stand-in server, then PELDEVIO.NET.exe directly
# Build first with ./build.sh. Uses the display there is, or Xvfb where there is none.
set -u
cd "$(dirname "$0")/out" || exit 1
export MONO_IOMAP=all
# What Windows always has and the code expects: the registry key HKCU\Console.
mkdir -p "$HOME/.mono/registry/CurrentUser/console"
# What Windows has where Excel RealTime is installed: its App Paths key (HKLM), pointing at the
# stand-in in out/ExcelRT (Mono keeps HKLM under MONO_REGISTRY_PATH, HKCU there too).
export MONO_REGISTRY_PATH="$PWD/registry"
key="$MONO_REGISTRY_PATH/LocalMachine/software/microsoft/windows/currentversion/app paths/excel realtime.exe"
mkdir -p "$key" "$MONO_REGISTRY_PATH/CurrentUser/console"
printf '<values>\n<value name="Path" type="string">%s</value>\n</values>\n' "$PWD/ExcelRT" > "$key/values.xml"

mono StandInServer.exe &
server=$!
trap 'kill $server 2>/dev/null' EXIT
sleep 1

program=Launcher.exe
[ "${1:-}" = main ] && program=PELDEVIO.NET.exe
if [ -n "${DISPLAY:-}" ]; then
    mono "$program"
else
    xvfb-run -a mono "$program"
fi
# The launcher ends once it has started the program: wait for the program too.
while pgrep -f "PELDEVIO.NET.exe" >/dev/null; do sleep 1; done
