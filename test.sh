#!/usr/bin/env bash
# Builds obratec and its tests and runs the tests under Mono in a virtual display.
# Installs what a new machine lacks.
set -euo pipefail
cd "$(dirname "$0")"
source ./tools.sh
dotnet build tests/obratec.Tests/obratec.Tests.vbproj -c Release -nologo -v q
rm -f tests/obratec.Tests/bin/Release/net48/labdb2017.mdb
trap stop_services EXIT
start_services tests/obratec.Tests/bin/Release/net48
export MONO_IOMAP=all
# The runner is copied beside the tests, so Application.StartupPath is the program's folder there too.
# The tests run in the runner's own domain (an unloaded domain finalizes the forms left open, which
# Mono's WinForms can't), so the runner takes the program's configuration.
out=tests/obratec.Tests/bin/Release/net48
cp "$(nuget_packages)/xunit.runner.console/2.9.3/tools/net48/"xunit.console.exe \
  "$(nuget_packages)/xunit.runner.console/2.9.3/tools/net48/"xunit.runner.*.dll $out/
cp $out/obratec.Tests.dll.config $out/xunit.console.exe.config
# Mono's WinForms can throw from the finalizers of forms left undisposed as the runner exits, after
# the results are in, so the run is judged by the runner's summary.
log=$(mktemp)
timeout 3600 xvfb-run -a mono $out/xunit.console.exe $out/obratec.Tests.dll -parallel none -noshadow -noappdomain "$@" 2>&1 \
  | tee "$log" || true
summary=$(grep -E 'Total: [0-9]+, Errors: [0-9]+, Failed: [0-9]+' "$log" | tail -1 || true)
rm -f "$log"
grep -qE 'Errors: 0, Failed: 0,' <<<"$summary"
