#!/bin/bash
# Stops the local SFTP server started by start-sftp.sh (by the process id in its pid file).
# Usage: tests/sftp/stop-sftp.sh [DIR]     DIR: state folder (default /tmp/s1-sftp)
DIR=$(realpath -m "${1:-/tmp/s1-sftp}")
[ -f "$DIR/sshd.pid" ] || exit 0
kill "$(cat "$DIR/sshd.pid")" 2>/dev/null
rm -f "$DIR/sshd.pid"
