#!/usr/bin/env bash
# Builds every part (NorreLio.slnx) and runs the tests under Mono.
# Prints the summary line "N passed, N failed"; exits non-zero on a build error or a failed test.
set -euo pipefail
cd "$(dirname "$0")"
dotnet build NorreLio.slnx -nologo -v q
RUNNER="$(ls -d "${NUGET_PACKAGES:-$HOME/.nuget/packages}"/xunit.runner.console/2.9.3/tools/net48)/xunit.console.exe"
# The settings classes write under the application-data folder: give the tests one of their own.
APPDATA_DIR="$(mktemp -d)"
set +e
mkdir -p "$APPDATA_DIR/eventlog"
# The controller's forms need a display: the tests run under xvfb-run.
XDG_CONFIG_HOME="$APPDATA_DIR" MONO_EVENTLOG_TYPE="local:$APPDATA_DIR/eventlog" MONO_IOMAP=all xvfb-run -a -s "-screen 0 1600x1200x24" mono "$RUNNER" tests/bin/Debug/NorreLio.Tests.dll | tee "$APPDATA_DIR/xunit.log"
STATUS=${PIPESTATUS[0]}
set -e
SUMMARY=$(grep -E "Total: [0-9]+" "$APPDATA_DIR/xunit.log" | tail -1)
TOTAL=$(sed -E 's/.*Total: ([0-9]+).*/\1/' <<<"$SUMMARY")
FAILED=$(( $(sed -E 's/.*Errors: ([0-9]+).*/\1/' <<<"$SUMMARY") + $(sed -E 's/.*Failed: ([0-9]+).*/\1/' <<<"$SUMMARY") ))
SKIPPED=$(sed -E 's/.*Skipped: ([0-9]+).*/\1/' <<<"$SUMMARY")
rm -rf "$APPDATA_DIR"
echo "$(( TOTAL - FAILED - SKIPPED )) passed, $FAILED failed"
exit "$STATUS"
