#!/usr/bin/env bash
# Builds and starts the program (start.sh), then runs the tests in tests/ against the running site.
set -uo pipefail
root=$(cd "$(dirname "$0")" && pwd)
bash "$root/start.sh" || exit 1
out=$(mktemp)
dotnet test "$root/tests" 2>&1 | tee "$out"
rc=${PIPESTATUS[0]}
line=$(grep -E "Failed: +[0-9]+, Passed: +[0-9]+" "$out" | tail -n 1)
failed=$(sed -E 's/.*Failed: +([0-9]+).*/\1/' <<<"$line")
passed=$(sed -E 's/.*Passed: +([0-9]+).*/\1/' <<<"$line")
echo "tests: ${passed:-0} passed, ${failed:-0} failed"
exit "$rc"
