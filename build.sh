#!/usr/bin/env bash
# Builds every part (NorreLio.slnx) and runs the tests under Mono.
# Prints the summary line "N passed, N failed"; exits non-zero on a build error or a failed test.
set -euo pipefail
cd "$(dirname "$0")"
dotnet build NorreLio.slnx -nologo -v q
RUNNER="$(ls -d "${NUGET_PACKAGES:-$HOME/.nuget/packages}"/xunit.runner.console/2.9.3/tools/net48)/xunit.console.exe"
# The tests run inside the loopback namespace with the stand-ins they use, and with an
# application-data folder and event log of their own.
APPDATA_DIR="$(mktemp -d)"
set +e
# The updater's and the controller's forms need a display: Xvfb when there is none.
XVFB=()
[ -n "${DISPLAY:-}" ] || XVFB=(xvfb-run -a -s "-screen 0 1600x1200x24")
"${XVFB[@]}" scripts/loopback bash tests/run-in-loopback.sh "$APPDATA_DIR" "$RUNNER" | tee "$APPDATA_DIR/xunit.log"
STATUS=${PIPESTATUS[0]}
set -e
SUMMARY=$(grep -E "Total: [0-9]+" "$APPDATA_DIR/xunit.log" | tail -1)
TOTAL=$(sed -E 's/.*Total: ([0-9]+).*/\1/' <<<"$SUMMARY")
FAILED=$(( $(sed -E 's/.*Errors: ([0-9]+).*/\1/' <<<"$SUMMARY") + $(sed -E 's/.*Failed: ([0-9]+).*/\1/' <<<"$SUMMARY") ))
SKIPPED=$(sed -E 's/.*Skipped: ([0-9]+).*/\1/' <<<"$SUMMARY")
rm -rf "$APPDATA_DIR"
echo "$(( TOTAL - FAILED - SKIPPED )) passed, $FAILED failed"
exit "$STATUS"
