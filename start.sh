#!/usr/bin/env bash
# Starts the RenvaTia stand-in and the Outlook stand-in with the add-in loaded, on the current display.
# Options are handed to the RenvaTia stand-in, e.g. --version 1.0.1.0 or --token-seconds 30.
set -euo pipefail
cd "$(dirname "$0")"
dotnet build stubs/RenvaTiaApi/RenvaTiaApi.vbproj -nologo -v q
dotnet build src/BribeLio.vbproj -nologo -v q
mono stubs/RenvaTiaApi/bin/Debug/net48/RenvaTiaApi.exe --port 8731 "$@" &
server=$!
trap 'kill $server' EXIT
sleep 2
MONO_IOMAP=all temp=/tmp mono stubs/Outlook/bin/Debug/net48/Outlook.exe src/bin/Debug/net48/BribeLio.dll
