#!/bin/sh
# Stand-in support: runs a command with a Mono config under which SerialPort opens a pty. A pty has no modem-control
# lines, so MonoPosixHelper's set_signal is mapped to getpid (changes nothing, succeeds). The entry must come before
# the library's own dllmap, or Mono sends MonoPosixHelper's other functions to libc too.
# Usage: stubs/mono-serial.sh mono Program.exe ...
f=$(mktemp --suffix=.mono-config)
sed 's#^\s*<dllmap dll="MonoPosixHelper".*#\t<dllmap dll="MonoPosixHelper" os="!windows"><dllentry dll="libc.so.6" name="set_signal" target="getpid"/></dllmap>\n&#' /etc/mono/config > "$f"
MONO_CONFIG="$f" "$@"
s=$?
rm -f "$f"
exit $s
