#!/usr/bin/env bash
# Builds the solution and runs the xunit tests under Mono inside Xvfb, with an empty emulated registry,
# in a scratch folder (the program keeps its files in the working folder here), with the servers' stand-in running.
set -euo pipefail
cd "$(dirname "$0")/.."
root=$(pwd)
dotnet build App.sln -nologo -v q -clp:ErrorsOnly
runner=$(find "${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net48" -name xunit.console.exe | head -1)
# The runner runs beside the tests with their settings and no app domain of its own: unloading one under Mono can
# deadlock when a timer thread is aborted mid-sort (the emulated registry's flush timers)
bin="$root/tests/bin/Debug/net48"
cp "$runner" "$(dirname "$runner")"/xunit.runner.*.dll "$bin/"
cp "$bin/Tests.dll.config" "$bin/xunit.console.exe.config"
# A scratch HOME and registry: HKCU lives under HOME, HKLM and HKCR under MONO_REGISTRY_PATH (machine-wide otherwise)
export HOME=$(mktemp -d) MONO_IOMAP=all
export MONO_REGISTRY_PATH=$HOME/registry
python3 stubs/servers/server.py 8765 & server=$!
trap 'kill $server 2>/dev/null || true' EXIT
cd "$HOME"
out=$(mktemp)
status=0
# -noreset: the X server stays as it is between clients, so the first window never meets a server that is resetting
xvfb-run -a -s "-screen 0 1280x1024x24 -noreset" mono "$bin/xunit.console.exe" "$bin/Tests.dll" -noappdomain -noshadow -parallel none "$@" | tee "$out" || status=$?
total=$(grep -oP 'Total: \K[0-9]+' "$out" | tail -1); failed=$(grep -oP 'Failed: \K[0-9]+' "$out" | tail -1); errors=$(grep -oP 'Errors: \K[0-9]+' "$out" | tail -1)
skipped=$(grep -oP 'Skipped: \K[0-9]+' "$out" | tail -1)
echo "$(( ${total:-0} - ${failed:-0} - ${skipped:-0} )) passed, $(( ${failed:-0} + ${errors:-0} )) failed"
[ "${total:-0}" -gt 0 ] || status=1
exit $status
