#!/bin/bash
# Starts SugarRemote under Mono with the stand-ins from stubs/ (database, server, settings), or with
# "rdp" first the RDP window alone: bash start.sh rdp <site> <address> <user> <encrypted password>.
# Without a DISPLAY the window opens on a virtual screen (xvfb-run).
cd "$(dirname "$0")"
dotnet build 001_RDP/src/RDP.vbproj -nologo -v q -clp:NoSummary || exit 1
export MONO_IOMAP=all TEMP=${TEMP:-${TMPDIR:-/tmp}}
X=(); [ -z "$DISPLAY" ] && X=(xvfb-run -a -s "-screen 0 1600x1200x24")
if [ "$1" = rdp ]; then shift; exec "${X[@]}" mono bin/rdp.exe "$@"; fi
bash stubs/start.sh || exit 1
exec "${X[@]}" mono bin/SugarRemote.exe "$@"
