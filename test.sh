#!/bin/bash
# Builds the solution and runs every test project under Mono (a virtual display for the forms).
set -o pipefail
cd "$(dirname "$0")"
dotnet build CarbonMixer.sln -v q -nologo || exit 1
runner="$(find "${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net472" -name xunit.console.exe | head -1)"
export MONO_IOMAP=all
status=0
for dll in tests/*/bin/Debug/net48/*.Tests.dll; do
  xvfb-run -a mono "$runner" "$dll" -noshadow -parallel none || status=1
done
exit $status
