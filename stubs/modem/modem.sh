#!/bin/sh
# Starts the modem stand-in on a pseudo-terminal: modem.sh <link path> [data file]
# The link (for example /tmp/gsmmodem) is the port to give the demos in GSMSMS_PORTS.
# The commands that the stand-in receives are printed on standard error.
here=$(cd "$(dirname "$0")" && pwd)
exec socat PTY,link="$1",raw,echo=0 EXEC:"mono $here/bin/Debug/net48/modem.exe ${2:-$here/modem.dat}"
