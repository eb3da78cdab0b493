#!/usr/bin/env bash
# Builds the solution, then runs every test project with the xunit console runner under Mono
# (inside Xvfb when there is no display), one test at a time. Ends with "N passed, N failed".
set -u
cd "$(dirname "$0")/.."
export MONO_IOMAP=all
dotnet build ZALDAVO.sln -c Release -v q -nologo || exit 1
runner=$HOME/.nuget/packages/xunit.runner.console/2.9.3/tools/net48
passed=0 failed=0
for tests in tests/*/bin/Release/net48/*.Tests.exe tests/*/bin/Release/net48/*.Tests.dll; do
    [ -f "$tests" ] || continue
    dir=$(dirname "$tests")
    # Run from beside the tests, so that the program's folder is theirs.
    cp "$runner"/xunit.* "$dir"/
    xml=$dir/results.xml
    rm -f "$xml"
    if [ -n "${DISPLAY:-}" ]; then x=(); else x=(xvfb-run -a); fi
    # The program's settings and Documents folder start empty: HOME is a new folder.
    home=$(mktemp -d)
    (cd "$dir" && HOME=$home timeout 1800 "${x[@]}" mono xunit.console.exe "$(basename "$tests")" -noappdomain -parallel none -xml results.xml)
    if [ -f "$xml" ]; then
        passed=$((passed + $(grep -o 'passed="[0-9]*"' "$xml" | head -1 | tr -dc 0-9)))
        failed=$((failed + $(grep -o 'failed="[0-9]*"' "$xml" | head -1 | tr -dc 0-9)))
    else
        failed=$((failed + 1))
    fi
done
echo "$passed passed, $failed failed"
[ "$failed" -eq 0 ] && [ "$passed" -gt 0 ]
