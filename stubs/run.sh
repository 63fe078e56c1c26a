#!/usr/bin/env bash
# Runs the command it is given with the two stand-ins in place (see README): builds them, starts the
# converter stand-in on this machine, points Mono's WebBrowser at the engine stand-in and the standard
# proxy setting at the converter, and stops the converter afterwards.
set -e
stubs=$(cd "$(dirname "$0")" && pwd)
dotnet build -nologo -v q "$stubs/mono-webkit"
dotnet build -nologo -v q "$stubs/converter"
port=8765
mono "$stubs/converter/bin/Debug/net48/converter.exe" "$port" &
converter=$!
trap 'kill $converter' EXIT
until (: >"/dev/tcp/127.0.0.1/$port") 2>/dev/null; do kill -0 $converter; sleep 0.2; done
export MONO_BROWSER_ENGINE=webkit MONO_PATH="$stubs/mono-webkit/bin/Debug/net48" http_proxy="http://127.0.0.1:$port"
"$@"
