#!/usr/bin/env bash
# Starts one program: ./start.sh mitevik|marucvup|cyvaren|marusvup
# Starts the SQL Server stand-in first when nothing listens on 127.0.0.1:1433 (data in run/db);
# sounds go to the sound-device stand-in (stubs/alsa).
set -euo pipefail
cd "$(dirname "$0")"
case "${1:-}" in
  mitevik|marucvup) dir=out/mitevik ;;
  cyvaren|marusvup) dir=out/cyvaren ;;
  *) echo "usage: $0 mitevik|marucvup|cyvaren|marusvup" >&2; exit 2 ;;
esac
[ -f "$dir/$1.exe" ] || ./build.sh
if ! (exec 3<>/dev/tcp/127.0.0.1/1433) 2>/dev/null; then
  mkdir -p run
  nohup mono stubs/sqlserver/out/sqlserver.exe run/db > run/sqlserver.log 2>&1 &
  sleep 2
fi
export MONO_IOMAP=all ComSpec="$PWD/stubs/cmd/cmd.sh" ALSA_CONFIG_PATH="$PWD/stubs/alsa/asound.conf"
cd "$dir"
if [ -n "${DISPLAY:-}" ]; then exec mono "$1.exe"; fi
exec xvfb-run -a -s "-screen 0 1280x1024x24" mono "$1.exe"
