#!/usr/bin/env bash
# Builds the three programs and the tests, then runs each test project under Xvfb with Mono
# in a fresh temporary copy of the output folder (its own database), never in out/ itself.
# Last line: "N passed, N failed".
set -u
cd "$(dirname "$0")"
root=$PWD
dotnet build all.slnx -nologo -v q || { echo "0 passed, 1 failed"; exit 1; }
runner=$(ls -d ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net48)
passed=0; failed=0
for dll in tests/*/bin/*.Tests.dll; do
    tmp=$(mktemp -d)
    cp -r out/. "$(dirname "$dll")"/. "$runner"/. "$tmp"/
    rm -f "$tmp/Money.ZensaZo" && sqlite3 "$tmp/Money.ZensaZo" < "$root/001_part/src/Money.sql" 2>/dev/null
    name=$(basename "$dll")
    (cd "$tmp" && MONO_IOMAP=all PATH="$root/stubs/bin:$PATH" timeout 1200 xvfb-run -a mono xunit.console.exe "$name" -noappdomain) 2>&1 | tee "$tmp.log"
    read -r t e f < <(grep -o 'Total: [0-9]*, Errors: [0-9]*, Failed: [0-9]*' "$tmp.log" | tail -1 | tr -dc '0-9 ' | tr -s ' ')
    if [ -z "${t:-}" ]; then failed=$((failed + 1)); else passed=$((passed + t - e - f)); failed=$((failed + e + f)); fi
    t=; rm -rf "$tmp" "$tmp.log"
done
echo "$passed passed, $failed failed"
[ "$failed" -eq 0 ]
