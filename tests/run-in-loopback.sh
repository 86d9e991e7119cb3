#!/usr/bin/env bash
# Runs the xunit tests inside the loopback namespace with the stand-ins they use
# (scripts/start-standins: SQL Server stand-in with the login sa / Secret1 and a second instance
# EASYROSTER, data in TEST_SQLDATA; mail into TEST_MAILDIR).
# Usage: scripts/loopback bash tests/run-in-loopback.sh WORKFOLDER RUNNER
set -u
WORK="$1"; RUNNER="$2"
cd "$(dirname "$0")/.."
mkdir -p "$WORK/eventlog" "$WORK/config"
PIDS=$(SQLSERVER_DATA="$WORK/sql" SQLSERVER_INSTANCES="EASYROSTER=14330" MAILDIR="$WORK/mail" SQLSERVER_SA_PASSWORD=Secret1 scripts/start-standins | awk '{print $2}')
XDG_CONFIG_HOME="$WORK/config" MONO_EVENTLOG_TYPE="local:$WORK/eventlog" MONO_IOMAP=all TEST_MAILDIR="$WORK/mail" TEST_SQLDATA="$WORK/sql" \
  mono "$RUNNER" tests/bin/Debug/NorreLio.Tests.dll ${XUNIT_ARGS:-}
STATUS=$?
kill $PIDS 2>/dev/null
exit $STATUS
