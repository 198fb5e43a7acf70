#!/usr/bin/env bash
# Builds Block Bad and its stand-ins and starts it under Mono (see stubs/env.sh for what it sets up).
set -e
cd "$(dirname "$0")"
dotnet build -nologo -v q src
. stubs/env.sh
mono src/bin/Debug/net48/BlockBad.exe
