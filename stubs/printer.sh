#!/bin/sh
# タグプリンター（シリアル接続）の代替（スタブ）: socat で pty を作り、作業フォルダに COM<n> としてリンクします
# （Mono はポート名をパスとして開きます）。届いたデータ（Shift_JIS のタグコマンド）は COM<n>.out へ追記します。
# 使い方: stubs/printer.sh 作業フォルダ [n]    n の省略時は 作業フォルダ/INI/SK0310_タグ発行.xml の XmlPort。
# 終了するまで動きます。プログラム側は stubs/modemshim.c（LD_PRELOAD）でモデム制御線を補います。
DIR=$(cd "${1:-.}" && pwd)
N=${2:-$(sed -n 's:.*<XmlPort>\(.*\)</XmlPort>.*:\1:p' "$DIR/INI/SK0310_タグ発行.xml")}
rm -f "$DIR/COM$N"
socat -u PTY,link="$DIR/COM$N",raw,echo=0 OPEN:"$DIR/COM$N.out",creat,append &
PID=$!
trap 'kill $PID $HOLD 2>/dev/null; rm -f "$DIR/COM$N"' EXIT INT TERM
for i in $(seq 1 50); do [ -e "$DIR/COM$N" ] && break; sleep 0.1; done
# プログラムがポートを閉じても pty が切れないよう、スレーブ側を開いたままにする
sleep 2147483647 < "$DIR/COM$N" &
HOLD=$!
echo "printer stand-in: $DIR/COM$N -> $DIR/COM$N.out"
wait $PID
