#!/bin/bash
# run-radio.sh: builds (if needed) and starts the radio stand-in in the background.
#   stubs/run-radio.sh DATAFILE FOLDER [COMNAME] [MODEL] [VERSION] [YYYYMMDD]
#     defaults: COM5 TS605D V1.00 20240517
#   The stand-in links its pseudo-terminal as FOLDER/COMNAME, logs to FOLDER/COMNAME.log and
#   writes its pid to FOLDER/COMNAME.pid; the script prints "PID <pid>" and "LD_PRELOAD <lib>".
#   Stop it with: kill "$(cat FOLDER/COMNAME.pid)"
#   stubs/run-radio.sh --build   only builds stubs/bin/RadioStub.exe and stubs/bin/ptyioctl.so
# The program then runs in FOLDER (its working folder) with Setting.ini "Comport = COMNAME":
#   cd FOLDER && LD_PRELOAD=<lib> MONO_IOMAP=all xvfb-run -a mono Valredex.exe
set -e
HERE="$(cd "$(dirname "$0")" && pwd)"
BIN="$HERE/bin"
LIB="$BIN/ptyioctl.so"
EXE="$BIN/RadioStub.exe"

build() {
    mkdir -p "$BIN"
    if [ ! -f "$LIB" ] || [ "$HERE/ptyioctl.c" -nt "$LIB" ]; then
        gcc -shared -fPIC -O2 -o "$LIB" "$HERE/ptyioctl.c" -ldl
    fi
    if [ ! -f "$EXE" ] || [ "$HERE/RadioStub/RadioStub.vb" -nt "$EXE" ] || [ "$HERE/RadioStub/RadioStub.vbproj" -nt "$EXE" ]; then
        dotnet build "$HERE/RadioStub/RadioStub.vbproj" -c Release -o "$BIN" -nologo -v q >"$BIN/build.log" 2>&1 \
            || { cat "$BIN/build.log"; exit 1; }
    fi
}

if [ "$1" = "--build" ]; then
    build
    echo "LD_PRELOAD $LIB"
    exit 0
fi
if [ $# -lt 2 ]; then
    sed -n '2,12p' "$0"
    exit 2
fi
DATA="$(cd "$(dirname "$1")" && pwd)/$(basename "$1")"
DIR="$(cd "$2" && pwd)"
COM="${3:-COM5}"
MODEL="${4:-TS605D}"
VER="${5:-V1.00}"
DATE="${6:-20240517}"
build
rm -f "$DIR/$COM"
nohup mono "$EXE" "$DATA" "$DIR" "$COM" "$MODEL" "$VER" "$DATE" >"$DIR/$COM.log" 2>&1 </dev/null &
PID=$!
echo "$PID" >"$DIR/$COM.pid"
for _ in $(seq 1 300); do
    if grep -q '^READY' "$DIR/$COM.log" 2>/dev/null; then
        echo "PID $PID"
        echo "LD_PRELOAD $LIB"
        exit 0
    fi
    if ! kill -0 "$PID" 2>/dev/null; then break; fi
    sleep 0.1
done
cat "$DIR/$COM.log"
kill "$PID" 2>/dev/null || true
exit 1
