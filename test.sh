#!/usr/bin/env bash
# Builds both programs, the stand-ins and the stub service into bin/, then runs every test project under Xvfb
# and Mono; ends with the line "N passed, N failed".
set -u
cd "$(dirname "$0")"
export MONO_IOMAP=all
make -s -C stubs/winmm || exit 1
for p in tests/*/*.vbproj; do
  dotnet build "$p" -nologo -v q || exit 1
done
runner=$(dotnet nuget locals global-packages -l | sed 's/^global-packages: //')/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe
passed=0; failed=0
for p in tests/*/*.vbproj; do
  name=$(basename "$p" .vbproj)
  out=$(cd "$(dirname "$p")/bin/Debug/net48" && timeout 1800 xvfb-run -a mono "$runner" "$name.dll" -noshadow -parallel none 2>&1)
  echo "$out"
  total=$(echo "$out" | sed -n 's/.*Total: \([0-9]*\), Errors: \([0-9]*\), Failed: \([0-9]*\).*/\1 \2 \3/p' | tail -1)
  set -- ${total:-0 1 0}
  passed=$((passed + $1 - $3)); failed=$((failed + $2 + $3))
done
echo "$passed passed, $failed failed"
[ "$failed" -eq 0 ]
