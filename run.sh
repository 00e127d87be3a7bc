#!/bin/bash
# Starts Carbon Mixer under Mono (on a virtual display when there is none), with the stand-ins for the
# browser, mail client and help viewer (stubs/hosts). Arguments are passed on (e.g. a project file).
here="$(cd "$(dirname "$0")" && pwd)"
export MONO_IOMAP=all PATH="$here/stubs/hosts:$PATH" MONO_HELP_VIEWER="$here/stubs/hosts/help-viewer"
exe="$here/CarbonMixer/bin/Debug/net48/CarbonMixer.exe"
if [ -n "$DISPLAY" ]; then exec mono "$exe" "$@"; else exec xvfb-run -a mono "$exe" "$@"; fi
