#!/usr/bin/env bash
# Starts the configurator with the device stand-in (stubs/device) on a socat pty pair:
# builds, compiles the C stand-ins, makes the pair beside A424AF.exe (pty/device, pty/program),
# starts the stand-in on pty/device (arguments go to it, e.g. --name A-424AF_V3), points
# settings.ini at pty/program when it names no port yet, and runs `mono A424AF.exe` on the
# current display in the Russian culture its users have. socat and the stand-in end when the
# window closes.
# Without a display: xvfb-run -a ./start.sh
set -e
ROOT="$(cd "$(dirname "$0")" && pwd)"
OUT="$ROOT/A424AF/bin/Debug/net48"

dotnet build "$ROOT/A424AF.sln" -nologo -v quiet
bash "$ROOT/stubs/build.sh" "$OUT"

mkdir -p "$OUT/pty"
socat "pty,link=$OUT/pty/device,raw,echo=0" "pty,link=$OUT/pty/program,raw,echo=0" &
SOCAT_PID=$!
trap 'kill $DEVICE_PID $SOCAT_PID 2>/dev/null' EXIT
while [ ! -e "$OUT/pty/device" ] || [ ! -e "$OUT/pty/program" ]; do sleep 0.1; done
mono "$ROOT/stubs/device/bin/Debug/net48/DeviceStandIn.exe" "$OUT/pty/device" "$@" &
DEVICE_PID=$!

if ! grep -qs '^PORT=' "$OUT/settings.ini"; then
    [ -s "$OUT/settings.ini" ] || echo "[Settings]" > "$OUT/settings.ini"
    printf 'PORT=%s\nAUTO_USB=False\n' "$OUT/pty/program" >> "$OUT/settings.ini"
fi

cd "$OUT"
LANG=ru_RU.UTF-8 LD_PRELOAD="$ROOT/stubs/bin/libptyserial.so" MONO_IOMAP=all mono A424AF.exe
