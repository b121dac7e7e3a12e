#!/usr/bin/env bash
# Builds TankMate and its tests, then runs every test under Xvfb with a fresh HOME, so that Mono's
# registry and the settings start empty. The Run key is the Windows host's part: it is made here.
# Xvfb runs with -noreset: a server that resets when its last client leaves was seen to refuse the
# first form now and then. The update tests start the update site's stand-in on the port of
# http_proxy, which points the program at it.
set -e
cd "$(dirname "$0")"
dotnet build TankMate.Tests.vbproj
export HOME=$(mktemp -d)
mkdir -p "$HOME/.mono/registry/CurrentUser/software/microsoft/windows/currentversion/run"
cd bin/Debug/net48
http_proxy=http://127.0.0.1:8765/ xvfb-run -a -s "-screen 0 1280x1024x24 -noreset" mono xunit.console.exe TankMate.Tests.dll -parallel none "$@"
