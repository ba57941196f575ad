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
install -m 755 "$tools/StandIns.exe" "$tools/path/cmd"
# ffmpeg, bmxtranswrap, ltcdump and the updater beside the program (and the tests), where the code
# looks; explorer.exe there too, as the program is started in its own folder (Mono starts an .exe
# through the shell from the working folder)
for dir in "$app" "$PWD/tests/bin/Debug/net48"; do
    [ -d "$dir" ] || continue
    for name in bmxtranswrap ltcdump explorer.exe DroneDocProUpdater.exe; do install -m 755 "$tools/StandIns.exe" "$dir/$name"; done
    ln -sf "$(command -v ffmpeg)" "$dir/ffmpeg"
done
export PATH="$tools/path:$PATH" MONO_IOMAP=all
run=(mono)
[ -z "$DISPLAY" ] && run=(xvfb-run -a -s "-screen 0 1600x1000x24" mono)
if [ "$1" = test ]; then
    cd tests/bin/Debug/net48 && exec "${run[@]}" DroneDocPro.Tests.exe "${@:2}"
fi
cd "$app" && exec "${run[@]}" DroneDocPro.exe
