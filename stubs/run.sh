#!/bin/sh
# SK0310 を代替（データベース: stubs/db.sh、タグプリンター: stubs/printer.sh と stubs/modemshim.c）と共に起動します。
# DISPLAY が無い時は Xvfb（ウィンドウマネージャー openbox 付き）上で起動します。SK0310_PRINTER_DSR=0 でプリンターの DSR を OFF にできます。
set -e
ROOT=$(cd "$(dirname "$0")/.." && pwd)
BIN=$ROOT/src/bin/Debug/net48
dotnet build "$ROOT/src/SK0310.vbproj" -nologo -v q
"$ROOT/stubs/db.sh"
mkdir -p "$ROOT/stubs/bin"
gcc -shared -fPIC -O2 -o "$ROOT/stubs/bin/modemshim.so" "$ROOT/stubs/modemshim.c" -ldl
"$ROOT/stubs/printer.sh" "$BIN" &
PRINTER=$!
trap 'kill $PRINTER 2>/dev/null' EXIT
cd "$BIN"
export MONO_IOMAP=all LD_PRELOAD="$ROOT/stubs/bin/modemshim.so" FONTCONFIG_FILE="$ROOT/stubs/fonts.conf"
if [ -n "$DISPLAY" ]; then mono SK0310.exe; else xvfb-run -a -s "-screen 0 1280x1024x24" sh -c 'openbox & mono SK0310.exe'; fi
