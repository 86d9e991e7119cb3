#!/usr/bin/env bash
# Runs the xunit tests inside the loopback namespace with the stand-ins they use
# (scripts/start-standins: SQL Server stand-in with the login sa / Secret1 and a second instance
# EASYROSTER, data in TEST_SQLDATA; the FTP account myspace / Remote1 on TEST_FTPROOT; mail into
# TEST_MAILDIR; not the update-service stand-in, as UpdaterTests runs its own).
# Usage: scripts/loopback bash tests/run-in-loopback.sh WORKFOLDER RUNNER
set -u
WORK="$1"; RUNNER="$2"
cd "$(dirname "$0")/.."
mkdir -p "$WORK/eventlog" "$WORK/config"
PIDS=$(NO_UPDATES=1 SQLSERVER_DATA="$WORK/sql" SQLSERVER_INSTANCES="EASYROSTER=14330" MAILDIR="$WORK/mail" FTP_ROOT="$WORK/ftp" SQLSERVER_SA_PASSWORD=Secret1 scripts/start-standins | awk '{print $2}')
# The service host (stubs/ServiceControl) with the service, stopped, for the controller's tests; in
# "/" as scripts/start-service runs it.
(cd / && XDG_CONFIG_HOME="$WORK/config" MONO_EVENTLOG_TYPE="local:$WORK/eventlog" MONO_IOMAP=all \
  exec mono "$OLDPWD/stubs/ServiceControl/bin/Debug/ServiceControl.exe" "$OLDPWD/003_NorreLioQuataRo/src/bin/Debug/QuataRo.exe" > "$WORK/host.log" 2>&1) &
PIDS="$PIDS $!"
for _ in $(seq 1 100); do (exec 3<>/dev/tcp/127.0.0.1/47001) 2>/dev/null && break; sleep 0.1; done
# No shadow copies: with them Mono sometimes reads the WCF client section of no config file.
XDG_CONFIG_HOME="$WORK/config" MONO_EVENTLOG_TYPE="local:$WORK/eventlog" MONO_IOMAP=all TEST_MAILDIR="$WORK/mail" TEST_SQLDATA="$WORK/sql" TEST_FTPROOT="$WORK/ftp" \
  mono "$RUNNER" tests/bin/Debug/NorreLio.Tests.dll -noshadow ${XUNIT_ARGS:-}
STATUS=$?
kill $PIDS 2>/dev/null
exit $STATUS
