#!/bin/bash
# Installs what is missing (Debian's packages), builds the program and the tests, and runs the tests under Mono and Xvfb.
set -e
cd "$(dirname "$0")/.."
need=""
for c in mono:mono-complete xvfb-run:xvfb xauth:xauth socat:socat sqlite3:sqlite3 cc:gcc ip:iproute2; do
    command -v "${c%%:*}" >/dev/null || need="$need ${c#*:}"
done
[ -f /usr/lib/mono/4.5/Mono.Data.Sqlite.dll ] || need="$need mono-complete"
if [ -n "$need" ]; then
    apt-get update && DEBIAN_FRONTEND=noninteractive apt-get install -y $need
fi
dotnet build tests/WelneRen.Tests.vbproj -nologo -v q
dotnet build stubs/DeviceStandIn/DeviceStandIn.vbproj -nologo -v q
dotnet build stubs/PublicIP/PublicIP.vbproj -nologo -v q
mkdir -p stubs/winmm/bin && cc -shared -fPIC -o stubs/winmm/bin/libwinmm-standin.so stubs/winmm/winmm.c
packages=$(dotnet nuget locals global-packages -l | sed 's/^global-packages: //')
export MONO_IOMAP=all
# In a network namespace with only loopback, so that the GSM module's TCP link stays on 127.0.0.1; with the public-address stand-in.
unshare -n sh -c 'ip link set lo up && exec "$0" "$@"' xvfb-run -a -s "-screen 0 1280x1024x24" stubs/mono-serial.sh mono stubs/PublicIP/bin/Debug/net48/PublicIP.exe mono "$packages/xunit.runner.console/2.9.3/tools/net472/xunit.console.exe" tests/bin/Debug/net48/WelneRen.Tests.dll "$@"
