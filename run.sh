#!/usr/bin/env bash
# Builds DroneDoc Pro with its stand-ins and starts it under Mono (./run.sh),
# or builds and runs the tests (./run.sh test). See README.md.
set -e
cd "$(dirname "$0")"
target=src/DroneDocPro.vbproj
[ "$1" = test ] && target=tests/DroneDocPro.Tests.vbproj
dotnet build "$target" -nologo -v q
app=$PWD/src/bin/Debug/net48
tools=$PWD/stubs/StandIns/bin/Debug/net48
mkdir -p "$tools/path"
for name in cmd explorer.exe; do install -m 755 "$tools/StandIns.exe" "$tools/path/$name"; done
# ffmpeg, bmxtranswrap, ltcdump and the updater beside the program (and the tests), where the code looks
for dir in "$app" "$PWD/tests/bin/Debug/net48"; do
    [ -d "$dir" ] || continue
    for name in bmxtranswrap ltcdump DroneDocProUpdater.exe; do install -m 755 "$tools/StandIns.exe" "$dir/$name"; done
    ln -sf "$(command -v ffmpeg)" "$dir/ffmpeg"
done
export PATH="$tools/path:$PATH" MONO_IOMAP=all
run=(mono)
[ -z "$DISPLAY" ] && run=(xvfb-run -a -s "-screen 0 1600x1000x24" mono)
if [ "$1" = test ]; then
    exec "${run[@]}" tests/bin/Debug/net48/DroneDocPro.Tests.exe "${@:2}"
fi
exec "${run[@]}" "$app/DroneDocPro.exe"
