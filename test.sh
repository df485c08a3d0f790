#!/usr/bin/env bash
# Builds both parts and runs their tests: the C# library's xunit tests and example,
# then the VB program's xunit tests under Mono and Xvfb, with the stand-ins of stubs/.
set -euo pipefail
cd "$(dirname "$0")"
bash stubs/build.sh
dotnet test 001_DevExpressXtraScheduler/tests
dotnet run --project 001_DevExpressXtraScheduler/example
dotnet build 002_PCShutdown/tests
runner="$HOME/.nuget/packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe"
export PATH="$PWD/stubs/bin:$PATH" LD_LIBRARY_PATH="$PWD/stubs/lib" MONO_IOMAP=all
export STUB_LOG="$(mktemp -d)/stubs.log" HOME="$(mktemp -d)"
xvfb-run -a mono "$runner" 002_PCShutdown/tests/bin/Debug/net48/PCShutdown.Tests.dll -noappdomain -parallel none
