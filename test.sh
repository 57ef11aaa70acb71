#!/usr/bin/env bash
# Builds every project of the repo and runs every test assembly under Mono and Xvfb.
# Prints "N passed, N failed" and exits non-zero on any failure.
set -u
cd "$(dirname "$0")"
export MONO_IOMAP=all

if ! dotnet build ValroTix.sln -nologo -v q -clp:ErrorsOnly; then
    echo "0 passed, 1 failed"
    exit 1
fi

runner="${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net472"
# The tests keep the program's settings in a home folder of their own, not in the user's.
home=$(mktemp -d)
trap 'rm -rf "$home"' EXIT
passed=0
failed=0
for dll in ValroTix/tests/bin/Debug/net48/ValroTix.Tests.dll \
           AxDXVUMeter3/tests/bin/Debug/net48/AxDXVUMeter3.Tests.dll; do
    # The runner starts from the tests' folder, so Application.StartupPath holds the program's files.
    # The assemblies load in the runner's own domain: Mono can abort while it unloads a domain of their own.
    cp "$runner"/xunit.console.exe* "$runner"/xunit.runner.*.dll "$(dirname "$dll")"
    out=$(HOME="$home" xvfb-run -a mono "$(dirname "$dll")/xunit.console.exe" "$dll" -noshadow -parallel none -appdomains denied 2>&1)
    echo "$out"
    line=$(echo "$out" | grep -E "Total: [0-9]+" | tail -1)
    if [ -z "$line" ]; then
        failed=$((failed + 1))
        continue
    fi
    count() { echo "$line" | grep -oE "$1: [0-9]+" | grep -oE "[0-9]+" || echo 0; }
    total=$(count Total)
    fails=$(( $(count Failed) + $(count Errors) ))
    passed=$((passed + total - fails - $(count Skipped)))
    failed=$((failed + fails))
done

echo "$passed passed, $failed failed"
[ "$failed" -eq 0 ] && [ "$passed" -gt 0 ]
