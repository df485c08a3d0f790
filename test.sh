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
results="$(mktemp -d)/results.xml"
# Mono can fail while it finalizes the tray icons after the summary: the results file decides.
timeout 1800 xvfb-run -a mono "$runner" 002_PCShutdown/tests/bin/Debug/net48/PCShutdown.Tests.dll -noappdomain -parallel none -xml "$results" || true
python3 - "$results" <<'PY'
import sys, xml.etree.ElementTree as ET
a = ET.parse(sys.argv[1]).getroot().find("assembly")
passed, failed, errors = int(a.get("passed")), int(a.get("failed")), int(a.get("errors"))
print(f"{passed} passed, {failed + errors} failed")
sys.exit(0 if passed and not failed and not errors else 1)
PY
