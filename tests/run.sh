#!/usr/bin/env bash
# Builds Block Bad, its stand-ins and its tests, then runs the tests under Mono against the
# stand-ins (stubs/env.sh), in a scratch folder: Windows folder, served files, mailbox and HOME.
set -e
cd "$(dirname "$0")/.."
dotnet build -nologo -v q tests/BlockBad.Tests
export BB_VAR=$(mktemp -d) DOTNET_CLI_HOME=$HOME NUGET_PACKAGES=${NUGET_PACKAGES:-$HOME/.nuget/packages}
cp -r stubs/files "$BB_VAR/files" && mkdir "$BB_VAR/home"
export BB_FILES=$BB_VAR/files
. stubs/env.sh
HOME=$BB_VAR/home dotnet test --no-build tests/BlockBad.Tests
