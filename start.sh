#!/usr/bin/env bash
# Builds Map Marker and the browser engine stand-in (stubs/mono-webkit), then starts the program
# under Mono, on $DISPLAY or under xvfb-run where there is none. Arguments go to the program.
set -e
cd "$(dirname "$0")"
bash install.sh
dotnet build -v q -nologo stubs/mono-webkit
dotnet build -v q -nologo src
export MONO_IOMAP=all MONO_BROWSER_ENGINE=webkit MONO_PATH="$PWD/stubs/mono-webkit/bin" MONO_HELP_VIEWER=xchm
# www.google.com, which the program looks up at start, is mapped to this machine for its own
# process only.
hosts=$(mktemp)
{ cat /etc/hosts; echo "127.0.0.1 www.google.com"; } > "$hosts"
run="unshare -m --propagation private sh -c 'mount --bind $hosts /etc/hosts && exec mono src/bin/Debug/net48/GoogleMaps.exe $*'"
if [ -n "$DISPLAY" ]; then eval "$run"; else eval "xvfb-run -a $run"; fi
