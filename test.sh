#!/usr/bin/env bash
# Builds every part and runs all tests under Mono and Xvfb.
set -e
cd "$(dirname "$0")"
dotnet build tests/Tests.vbproj
dotnet build 002_TransInfocomlormeliows/example/ListItems.vbproj
# mono-webkit.dll, the stand-in browser engine, is beside Tests.dll
export MONO_IOMAP=all MONO_BROWSER_ENGINE=webkit
xvfb-run -a mono "${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net472/xunit.console.exe" tests/bin/Debug/net48/Tests.dll
