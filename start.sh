#!/bin/bash
# Builds the program and starts it under Mono from the folder that holds Dati.mdb (under Xvfb where there is no display).
# Run `bash tests/run.sh` once first on a new machine: it installs Mono, Xvfb, socat, sqlite3.
# The program runs with the public-address stand-in (stubs/PublicIP), which stops when it ends.
set -e
root=$(cd "$(dirname "$0")" && pwd)
dotnet build "$root/src/WelneRen.vbproj" -nologo -v q
dotnet build "$root/stubs/PublicIP/PublicIP.vbproj" -nologo -v q
ip="$root/stubs/PublicIP/bin/Debug/net48/PublicIP.exe"
mkdir -p "$root/stubs/winmm/bin" && cc -shared -fPIC -o "$root/stubs/winmm/bin/libwinmm-standin.so" "$root/stubs/winmm/winmm.c"
cd "$root/src/bin/Debug/net48"
# The voice-message folder that the program's Windows installation holds (C:\SwCyvirix\... is read from here).
mkdir -p "C:/SwCyvirix/Domotecnico/Messaggi"
export MONO_IOMAP=all
[ -n "$DISPLAY" ] || exec xvfb-run -a -s "-screen 0 1600x1000x24" "$root/stubs/mono-serial.sh" mono "$ip" mono WelneRen.exe
exec "$root/stubs/mono-serial.sh" mono "$ip" mono WelneRen.exe
