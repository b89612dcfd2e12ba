#!/usr/bin/env bash
# Builds everything and runs the tests under Mono on a virtual display. The tests start the SQL
# Server stand-in themselves (tests/calvaDex.Tests/DatabaseFixture.vb). They run in a network
# namespace of their own, so its ports 1433/1434 meet no other copy, and with a registry of their own.
set -euo pipefail
cd "$(dirname "$0")/.."
dotnet build stubs/SqlServer/SqlServer.vbproj
dotnet build tests/calvaDex.Tests/calvaDex.Tests.vbproj
export LANG=en_AU.UTF-8 MONO_IOMAP=all NTLM_USER_FILE="$PWD/stubs/SqlServer/ntlm_user" MONO_REGISTRY_PATH="$(mktemp -d)"
runner="${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe"
unshare -n bash -c 'ip link set lo up && exec xvfb-run -a mono "$0" "$@"' "$runner" \
  tests/calvaDex.Tests/bin/Debug/net48/calvaDex.Tests.dll "$@"
