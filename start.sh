#!/bin/bash
# Builds the program, starts the YouTube feed stand-in (stubs/YouTubeServer) on a local port and
# runs the program with its requests for gdata.youtube.com sent there; stops it when the window closes.
set -e
cd "$(dirname "$0")"
PORT=${PORT:-8765}
dotnet build src
dotnet build stubs/YouTubeServer
mono stubs/YouTubeServer/bin/Debug/net48/YouTubeServer.exe "$PORT" &
trap "kill $!" EXIT
http_proxy=http://127.0.0.1:$PORT mono src/bin/Debug/net48/VideosYoutube.exe
