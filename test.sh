#!/usr/bin/env bash
# Builds everything and runs the tests under Mono on a virtual display, in a home of their own,
# from the tests' output folder, where the program finds its explorer.exe stand-in.
set -euo pipefail
cd "$(dirname "$0")"
dotnet build Hawk.sln
runner="${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net472/xunit.console.exe"
cd tests/bin/Debug/net48
rm -f results.xml
# Mono can abort at exit while it finalizes fonts in libgdiplus, after the results are written,
# and its crash reporter may then hang: the results file, not the exit code, decides.
HOME="$(mktemp -d)" MONO_IOMAP=all timeout 600 xvfb-run -a mono "$runner" Hawk.Tests.dll -noappdomain -xml results.xml || true
grep -q '<assembly .* failed="0"' results.xml && grep -q '<assembly .* errors="0"' results.xml && ! grep -q '<assembly .* total="0"' results.xml
