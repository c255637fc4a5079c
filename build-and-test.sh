#!/usr/bin/env bash
# Builds every project (cyvatia.slnx) and runs the tests under Mono with xunit's console runner.
# The tests run in a private mount namespace, on a fresh data folder over /usr/share/cyvatia, a
# fresh HOME and a fresh opener log, with stubs/ first on PATH. Needs DISPLAY (an X server, Xvfb).
# Arguments go to the runner (e.g. -class cyvatia.Tests.GuestMouldingTests).
set -uo pipefail
cd "$(dirname "$0")"
dotnet build cyvatia.slnx -nologo -v q || exit 1
[ -n "${DISPLAY:-}" ] || { echo "DISPLAY is not set: start Xvfb :99 & and export DISPLAY=:99"; exit 1; }
B=tests/cyvatia.Tests/bin/Debug/net48
T=$(mktemp -d)
mkdir -p "$T/data" "$T/home" /usr/share/cyvatia
unshare -m bash -c 'mount --bind "$1/data" /usr/share/cyvatia && shift && exec "$@"' _ "$T" \
  env HOME="$T/home" CYVATIA_OPENED_LOG="$T/opened.log" PATH="$PWD/stubs:$PATH" MONO_IOMAP=all \
  mono "$B/xunit.console.exe" "$B/cyvatia.Tests.exe" -parallel none -noshadow "$@" | tee "$T/xunit.txt"
rc=${PIPESTATUS[0]}
read -r total errors failed skipped < <(sed -n 's/.*Total: \([0-9]*\), Errors: \([0-9]*\), Failed: \([0-9]*\), Skipped: \([0-9]*\).*/\1 \2 \3 \4/p' "$T/xunit.txt")
rm -rf "$T"
[ "${total:-0}" -gt 0 ] || { echo "no tests ran"; exit 1; }
[ "$rc" -eq 0 ] && [ "$errors" -eq 0 ] && [ "$failed" -eq 0 ]
