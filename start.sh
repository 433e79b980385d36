#!/usr/bin/env bash
# Starts the ECS server's stand-in on port 8080 with the data file given (its own ecs-data.txt by
# default), then the client, on $DISPLAY or, where there is none, under Xvfb. Usage: ./start.sh [data file]
set -euo pipefail
data=$(realpath "${1:-$(dirname "$0")/stubs/EcsServer/ecs-data.txt}")
cd "$(dirname "$0")"
[ -e /dev/snd ] || export ALSA_CONFIG_PATH=/usr/share/alsa/alsa.conf:$PWD/stubs/asound.conf
dotnet build -v q stubs/EcsServer && dotnet build -v q src
mono stubs/EcsServer/bin/Debug/net48/EcsServer.exe "$data" &
trap 'kill $!' EXIT
sleep 1
cd src/bin/Debug/net48
if [ -n "${DISPLAY:-}" ]; then mono EcsClient.exe; else xvfb-run -a -s "-screen 0 1280x800x24" mono EcsClient.exe; fi
