#!/usr/bin/env bash
# Builds both parts and the instrument stand-in, then runs every test under Mono on a virtual display.
# Ends with the line "N passed, N failed"; exits non-zero when a test failed or did not run.
set -u
cd "$(dirname "$0")"
root=$PWD
bash stubs/layout.sh
gcc -shared -fPIC -o stubs/ptyshim.so stubs/ptyshim.c -ldl || exit 1
dotnet build -nologo -v q stubs/InstrumentStandIn/InstrumentStandIn.vbproj || exit 1
dotnet build -nologo -v q 002_VelreNoWindowsForms/example/VellabexLabelExample.csproj || exit 1
passed=0; failed=0
for proj in 001_Ciras3LCS/tests/Ciras3LCS.Tests.vbproj 002_VelreNoWindowsForms/tests/VelreNoWindowsForms.Tests.csproj; do
  dotnet build -nologo -v q "$proj" || { failed=$((failed + 1)); continue; }
  packages=$(dotnet nuget locals global-packages -l | sed 's/^global-packages: //')
  runner=${packages%/}/xunit.runner.console/2.9.3/tools/net472/xunit.console.exe
  dll=$(dirname "$proj")/bin/Debug/net48/$(basename "${proj%.*}").dll
  out=$(cd "$(dirname "$dll")" && MONO_IOMAP=all LD_PRELOAD="$root/stubs/ptyshim.so" timeout 900 \
        xvfb-run -a mono "$runner" "$(basename "$dll")" 2>&1)
  echo "$out"
  line=$(echo "$out" | grep -E "Total: [0-9]+, Errors: [0-9]+, Failed: [0-9]+" | tail -1)
  if [ -z "$line" ]; then failed=$((failed + 1)); continue; fi
  total=$(echo "$line" | sed -E 's/.*Total: ([0-9]+).*/\1/')
  errors=$(echo "$line" | sed -E 's/.*Errors: ([0-9]+).*/\1/')
  fails=$(echo "$line" | sed -E 's/.*Failed: ([0-9]+).*/\1/')
  skipped=$(echo "$line" | sed -E 's/.*Skipped: ([0-9]+).*/\1/')
  passed=$((passed + total - fails - skipped)); failed=$((failed + fails + errors))
done
echo "$passed passed, $failed failed"
[ "$failed" -eq 0 ] && [ "$passed" -gt 0 ]
