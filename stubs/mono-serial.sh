#!/bin/sh
# Stand-in support: runs a command with a Mono config under which SerialPort opens a pty. A pty has no modem-control
# lines, so MonoPosixHelper's set_signal is mapped to getpid (changes nothing, succeeds). The entry must come before
# the library's own dllmap, or Mono sends MonoPosixHelper's other functions to libc too.
# winmm.dll (mciSendString) goes to the stand-in stubs/winmm/bin/libwinmm-standin.so (build: see stubs/winmm/winmm.c).
# The command runs in the Italian culture the program is written for (it shows and parses dates as dd/MM/yyyy): Mono
# takes it from LANG, and LC_ALL, even empty, would override it.
# Usage: stubs/mono-serial.sh mono Program.exe ...
f=$(mktemp --suffix=.mono-config)
d=$(cd "$(dirname "$0")" && pwd)
sed -e 's#^\s*<dllmap dll="MonoPosixHelper".*#\t<dllmap dll="MonoPosixHelper" os="!windows"><dllentry dll="libc.so.6" name="set_signal" target="getpid"/></dllmap>\n&#' \
    -e "s#^</configuration>#\t<dllmap dll=\"winmm.dll\" target=\"$d/winmm/bin/libwinmm-standin.so\" os=\"!windows\"/>\n&#" /etc/mono/config > "$f"
unset LC_ALL
LANG=it_IT.UTF-8 MONO_CONFIG="$f" "$@"
s=$?
rm -f "$f"
exit $s
