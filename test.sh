#!/usr/bin/env bash
# Builds the three programs, the stubs and the tests, starts the stand-in servers and runs each
# program's tests under Xvfb with Mono. Ends with a line "N passed, N failed".
cd "$(dirname "$0")" || exit 2
export MONO_IOMAP=all
dotnet build SO2017.slnx -nologo -v q || exit 1
source ./stubs/start-stubs.sh
passed=0; failed=0; rc=0
for t in Tests44 Tests42early Tests42later; do
  log=$(mktemp)
  (cd "tests/$t/bin/Debug" && xvfb-run -a mono nunit3-console.exe "$t.dll" --inprocess --noresult --workers=0) 2>&1 | tee "$log"
  counts=$(grep -E "^ *Test Count:" "$log" | tail -1)
  if [ -z "$counts" ]; then echo "$t: the runner gave no count"; rc=1; continue; fi
  passed=$((passed + $(sed -E 's/.*Passed: ([0-9]+).*/\1/' <<< "$counts")))
  failed=$((failed + $(sed -E 's/.*Failed: ([0-9]+).*/\1/' <<< "$counts")))
  rm -f "$log"
done
echo "$passed passed, $failed failed"
[ "$failed" -eq 0 ] && exit $rc || exit 1
