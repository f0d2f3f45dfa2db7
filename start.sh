#!/bin/bash
# Builds (if needed) and starts 商品マスタ出力処理 against the stand-ins and the demo database,
# on the display there is, or on Xvfb when there is none.
set -euo pipefail
cd "$(dirname "$0")"
[ -e src/bin/Debug/FrmSYOHN_Out.exe ] || dotnet build src/FrmSYOHNOut.vbproj -nologo -v q
cd src/bin/Debug
if [ -n "${DISPLAY:-}" ]; then
  MONO_IOMAP=all exec mono FrmSYOHN_Out.exe
else
  MONO_IOMAP=all exec xvfb-run -a -s "-screen 0 1280x1024x24" mono FrmSYOHN_Out.exe
fi
