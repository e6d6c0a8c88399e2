#!/bin/sh
# 試験: データベースの代替（stubs/db.sh）を入れ直して起動し、モデム制御線の補い（stubs/modemshim.c を LD_PRELOAD）と
# Xvfb（ウィンドウマネージャー openbox 付き）の下で dotnet test を実行します。タグプリンターの代替（stubs/printer.sh）は試験が自分で起動します。
set -e
ROOT=$(cd "$(dirname "$0")/.." && pwd)
"$ROOT/stubs/db.sh" reset
mkdir -p "$ROOT/stubs/bin"
gcc -shared -fPIC -O2 -o "$ROOT/stubs/bin/modemshim.so" "$ROOT/stubs/modemshim.c" -ldl
export MONO_IOMAP=all LD_PRELOAD="$ROOT/stubs/bin/modemshim.so"
xvfb-run -a -s "-screen 0 1280x1024x24" sh -c 'openbox & sleep 1; dotnet test "$0"' "$ROOT/tests/SK0310.Tests"
