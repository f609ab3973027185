#!/bin/sh
# Start script of the stand-in meter (Meter.vb), which takes the place of a viscosity meter.
# It writes mono.config beside it: Mono's own config with SerialPort's set_signal made a no-op,
# since Mono 6.8 fails to open a pseudo-terminal, which has no modem lines. Start the program
# with MONO_CONFIG pointing at that file.
# Given a port number and a replies file, it then runs the meter until stopped, joined by socat
# to a pseudo-terminal that is linked as COM<port> in the current folder, where Mono opens the
# program's port name as a path. Each command the meter gets is logged to LOG (meter.log).
#
# Usage: start.sh [PORT REPLIES [LOG]]
set -e
here=$(cd "$(dirname "$0")" && pwd)
sed 's|^\(.*<dllmap dll="MonoPosixHelper"\)|\t<dllmap dll="MonoPosixHelper"><dllentry dll="libc.so.6" name="set_signal" target="getpid"/></dllmap>\n\1|' \
    /etc/mono/config > "$here/mono.config"
[ $# -ge 2 ] || exit 0
[ -f "$here/bin/Meter.exe" ] || dotnet build "$here" -v q -nologo > /dev/null
exec socat PTY,link="COM$1",raw,echo=0 EXEC:"mono $here/bin/Meter.exe $2 ${3:-meter.log}"
