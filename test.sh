#!/usr/bin/env bash
# Builds every part listed in Quatero.slnx, then runs each test assembly (bin/*.Tests) under Mono,
# forms under Xvfb; an assembly that runs past 5 minutes counts as failed. Ends with the failed tests and one line "N passed, N failed"; exits non-zero on a build or test failure.
set -u
cd "$(dirname "$0")"
export MONO_IOMAP=all
dotnet build Quatero.slnx -nologo -v q -clp:ErrorsOnly || { echo "0 passed, 1 failed"; exit 1; }
packages=$(dotnet nuget locals global-packages -l | sed 's/^global-packages: //')
runner="$packages/xunit.runner.console/2.9.3/tools/net472/xunit.console.exe"
passed=0; failed=0; rc=0; failures=""
for dll in bin/*.Tests/*.Tests.dll; do
  [ -e "$dll" ] || continue
  out=$(timeout 300 xvfb-run -a mono "$runner" "$dll" -noshadow -parallel none 2>&1); code=$?
  # Mono can crash while xunit unloads the tests' AppDomain (its timer thread aborted in the middle of
  # a sort becomes an unhandled exception): the assembly then reports no result, so it runs once more;
  # so does one whose Xvfb display could not be opened (xvfb-run -a racing another run for a display).
  if ! echo "$out" | grep -q 'Total: ' || echo "$out" | grep -q 'Could not open display'; then
    echo "$out" | grep -vE '^\s*$' | tail -n 30; echo "no result from $dll: running it again"
    out=$(timeout 300 xvfb-run -a mono "$runner" "$dll" -noshadow -parallel none 2>&1); code=$?
  fi
  echo "$out" | grep -vE '^\s*$' | tail -n 30
  line=$(echo "$out" | grep -oE 'Total: [0-9]+, Errors: [0-9]+, Failed: [0-9]+, Skipped: [0-9]+' | tail -n 1)
  failures="$failures$(echo "$out" | grep -F -A4 "[FAIL]" | cut -c1-300)"$'\n'
  if [ -z "$line" ]; then failed=$((failed + 1)); rc=1; echo "no result from $dll"; failures="${failures}no result from $dll"$'\n'; continue; fi
  read -r t e f s <<<"$(echo "$line" | grep -oE '[0-9]+' | tr '\n' ' ')"
  passed=$((passed + t - e - f - s)); failed=$((failed + e + f))
  [ "$code" -eq 0 ] || rc=1
done
echo "$failures" | grep -vE '^\s*$'
echo "$passed passed, $failed failed"
[ "$failed" -eq 0 ] && exit $rc || exit 1
