#!/usr/bin/env bash
# Builds everything and runs the tests under Mono on a virtual display, in a home of their own,
# from the tests' output folder, where the program finds its explorer.exe stand-in.
set -euo pipefail
cd "$(dirname "$0")"
dotnet build Hawk.sln
runner="${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net472/xunit.console.exe"
cd tests/bin/Debug/net48
HOME="$(mktemp -d)" MONO_IOMAP=all xvfb-run -a mono "$runner" Hawk.Tests.dll -noappdomain
