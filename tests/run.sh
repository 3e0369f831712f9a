#!/bin/bash
# Builds every part, then runs each test project under Mono with xunit's console runner on a
# virtual display. Ends with one line: "N passed, N failed".
cd "$(dirname "$0")/.." || exit 1
[ "$1" = --no-build ] || dotnet build PrintCell.sln -nologo -v q || exit 1
# One virtual display for the whole run.
[ -n "$UNDER_XVFB" ] || UNDER_XVFB=1 exec xvfb-run -a -s "-screen 0 1280x1024x24 -noreset" bash tests/run.sh --no-build
status=0; passed=0; failed=0
log=$(mktemp)
for dll in tests/*/bin/Debug/net48/*.Tests.dll; do
  out=$(dirname "$dll")
  mono "$out/xunit.console.exe" "$dll" -noappdomain -parallel none 2>&1 | tee "$log"
  [ "${PIPESTATUS[0]}" = 0 ] || status=1
  set -- $(grep -o 'Total: [0-9]*, Errors: [0-9]*, Failed: [0-9]*' "$log" | tr -c '0-9\n' ' ')
  [ $# = 3 ] || { status=1; continue; }
  passed=$((passed + $1 - $2 - $3)); failed=$((failed + $2 + $3))
done
rm -f "$log"
echo "$passed passed, $failed failed"
exit $status
