#!/usr/bin/env bash
# The README's test command: builds the solution and the C stand-ins (libuser32.so copied beside
# the tests' output), then runs the xunit tests under Xvfb and Mono with the pty shim preloaded.
# Xvfb runs with -noreset: Mono's WinForms closes a display connection before it opens its own,
# and a server that resets in between refuses that one ("Could not open display"). A test host
# that stops answering (a hung test, or Mono hanging after a crash) is ended after 5 minutes.
# Exits non-zero when a test fails.
set -e
ROOT="$(cd "$(dirname "${BASH_SOURCE[0]}")" && pwd)"
TESTS="$ROOT/tests/A424AF.Tests"
OUT="$TESTS/bin/Debug/net48"

dotnet build "$ROOT/A424AF.sln" -nologo -v quiet
bash "$ROOT/stubs/build.sh" "$OUT"

LOG="$(mktemp)"
trap 'rm -f "$LOG"' EXIT
set +e
LD_PRELOAD="$ROOT/stubs/bin/libptyserial.so${LD_PRELOAD:+:$LD_PRELOAD}" MONO_IOMAP=all \
    xvfb-run -a -s "-screen 0 1280x1024x24 -noreset" dotnet test "$TESTS" --no-build \
    --blame-hang --blame-hang-timeout 5m --blame-hang-dump-type none 2>&1 | tee "$LOG"
rc=${PIPESTATUS[0]}
set -e
# vstest's summary "Failed: F, Passed: P, ..." as the plain closing line "P passed, F failed".
summary="$(grep -Eo 'Failed: +[0-9]+, Passed: +[0-9]+' "$LOG" | tail -n 1)"
if [ -n "$summary" ]; then
    failed="$(echo "$summary" | grep -Eo '[0-9]+' | head -n 1)"
    passed="$(echo "$summary" | grep -Eo '[0-9]+' | tail -n 1)"
    echo "tests: $passed passed, $failed failed"
fi
exit "$rc"
