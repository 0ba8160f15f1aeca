#!/usr/bin/env bash
# Builds both programs and the tests, then runs every test under Mono in a virtual display,
# with a window manager so that SendKeys reaches the active window.
set -euo pipefail
cd "$(dirname "$0")"
dotnet build ColorToolsTests.vbproj
runner="$(dotnet msbuild ColorToolsTests.vbproj -getProperty:PkgXunit_runner_console)/tools/net48/xunit.console.exe"
xvfb-run -a -s "-screen 0 1280x1024x24" sh -c "openbox >/dev/null 2>&1 & sleep 1; mono '$runner' bin/Debug/net48/ColorToolsTests.dll -noshadow -parallel none -verbose"
