#!/usr/bin/env bash
# Starts the configurator against the device stand-in (stubs/device) on a socat pty pair:
#   1. builds the solution and the C stand-ins (stubs/build.sh);
#   2. makes the pty pair in a temp dir: <tmp>/device (the stand-in's end), <tmp>/program;
#   3. starts the stand-in on the device end (extra arguments go to it, e.g. --name A-424AF_V3);
#   4. if settings.ini beside A424AF.exe names no port (or a pty of an earlier run that is gone),
#      sets PORT=<tmp>/program and AUTO_USB=False in its [Settings] section;
#   5. runs `mono A424AF.exe` on the current display with the pty shim preloaded and
#      MONO_IOMAP=all; socat and the stand-in are ended when the window closes.
# Without a display: xvfb-run -a ./start.sh
set -euo pipefail
ROOT="$(cd "$(dirname "${BASH_SOURCE[0]}")" && pwd)"
OUT="$ROOT/002_A424AF/src/bin/Debug/net48"
DEVICE_EXE="$ROOT/stubs/device/bin/Debug/net48/DeviceStandIn.exe"
PRELOAD="$ROOT/stubs/bin/libptyserial.so"

if [ -z "${DISPLAY:-}" ]; then
    echo "start.sh: no DISPLAY; run it as: xvfb-run -a ./start.sh" >&2
    exit 1
fi

dotnet build "$ROOT/A424AF.sln" -nologo -v quiet
bash "$ROOT/stubs/build.sh"

PTYDIR="$(mktemp -d -t a424af-pty.XXXXXX)"
SOCAT_PID=""
DEVICE_PID=""
cleanup() {
    [ -n "$DEVICE_PID" ] && kill "$DEVICE_PID" 2>/dev/null || true
    [ -n "$SOCAT_PID" ] && kill "$SOCAT_PID" 2>/dev/null || true
    rm -rf "$PTYDIR"
}
trap cleanup EXIT
trap 'exit 130' INT TERM

socat "pty,link=$PTYDIR/device,raw,echo=0" "pty,link=$PTYDIR/program,raw,echo=0" &
SOCAT_PID=$!
for _ in $(seq 50); do
    [ -e "$PTYDIR/device" ] && [ -e "$PTYDIR/program" ] && break
    sleep 0.1
done
[ -e "$PTYDIR/program" ] || { echo "start.sh: socat made no pty pair" >&2; exit 1; }

mono "$DEVICE_EXE" "$PTYDIR/device" "$@" &
DEVICE_PID=$!

# settings.ini: the program's own file (any letter case) or a new one.
SETTINGS="$(find "$OUT" -maxdepth 1 -iname settings.ini -print -quit)"
[ -n "$SETTINGS" ] || SETTINGS="$OUT/settings.ini"
# The PORT the program would read: the last PORT line in [Settings] or before any section.
current_port="$( [ -f "$SETTINGS" ] && awk '
    BEGIN { insec = 1 }
    { l = $0; sub(/\r$/, "", l) }
    l ~ /^[[:space:]]*\[.*\][[:space:]]*$/ { s = tolower(l); gsub(/[[:space:]]/, "", s); insec = (s == "[settings]"); next }
    insec && tolower(l) ~ /^[[:space:]]*port[[:space:]]*=/ {
        v = substr(l, index(l, "=") + 1); gsub(/^[[:space:]]+|[[:space:]]+$/, "", v); port = v }
    END { print port }' "$SETTINGS" || true)"
stale_pty=false
case "$current_port" in
    */a424af-pty.*/program) [ -e "$current_port" ] || stale_pty=true ;;
esac
if [ -z "$current_port" ] || $stale_pty; then
    touch "$SETTINGS"
    tmp="$SETTINGS.tmp.$$"
    # Drops the PORT/AUTO_USB lines of [Settings] (and before any section) and puts the new
    # ones right after the [Settings] header, adding the header at the top when it is missing.
    # Lines keep the file's own ending (CRLF or LF).
    awk -v port="$PTYDIR/program" '
        function bare(l) { sub(/\r$/, "", l); return l }
        function header(l) { return bare(l) ~ /^[[:space:]]*\[.*\][[:space:]]*$/ }
        function is_settings(l) { l = tolower(bare(l)); gsub(/[[:space:]]/, "", l); return l == "[settings]" }
        { lines[NR] = $0; if ($0 ~ /\r$/) eol = "\r"; if (!seen && is_settings($0)) seen = NR }
        END {
            add = "PORT=" port eol "\nAUTO_USB=False" eol
            if (!seen) print "[Settings]" eol "\n" add
            insec = 1
            for (i = 1; i <= NR; i++) {
                l = lines[i]
                if (header(l)) insec = is_settings(l)
                else if (insec && tolower(l) ~ /^[[:space:]]*(port|auto_usb)[[:space:]]*=/) continue
                print l
                if (i == seen) print add
            }
        }' "$SETTINGS" > "$tmp"
    mv "$tmp" "$SETTINGS"
    echo "start.sh: $SETTINGS now names PORT=$PTYDIR/program"
fi

cd "$OUT"
LD_PRELOAD="$PRELOAD${LD_PRELOAD:+:$LD_PRELOAD}" MONO_IOMAP=all mono A424AF.exe
