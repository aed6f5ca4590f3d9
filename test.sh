#!/usr/bin/env bash
# Builds everything and runs all tests under Mono, on a virtual display, with a fresh home folder
# so that the tests' registry (trial) and settings.ini never touch the user's own.
set -euo pipefail
cd "$(dirname "$0")"
dotnet build TrackSkull.sln
# The serial tests' pty helper (tests/ptyioctl.c), preloaded into Mono only.
gcc -shared -fPIC -o TrackSkullV21/tests/bin/ptyioctl.so TrackSkullV21/tests/ptyioctl.c -ldl
runner="$HOME/.nuget/packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe"
HOME="$(mktemp -d)" MONO_IOMAP=all xvfb-run -a env LD_PRELOAD="$PWD/TrackSkullV21/tests/bin/ptyioctl.so" mono "$runner" \
  CameraManagerNet/tests/bin/Debug/net48/CameraManagerNet.Tests.dll \
  TrackSkullV21/tests/bin/Debug/net48/TrackSkullV21.Tests.dll
