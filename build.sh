#!/usr/bin/env bash
# Builds every part, the stand-ins under stubs/ and the tests, then runs the tests under Mono and Xvfb
# and closes with one line: "N passed, N failed". Exits non-zero when the build or a test fails.
set -u
cd "$(dirname "$0")"
export MONO_IOMAP=all
dotnet build SYNOLIA.sln -nologo -v:minimal -clp:ErrorsOnly || { echo "0 passed, 1 failed"; exit 1; }
runner="$HOME/.nuget/packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe"
passed=0
failed=0
# Each test class runs in a process of its own (the program keeps state in shared members), with a fresh home folder
# and machine registry: the program keeps its registry keys, profiles and documents there.
for tests in */tests/bin/Debug/*.Tests.dll; do
    project="$(dirname "$tests")/../.."
    namespace=$(grep -oE "<RootNamespace>[^<]*" "$project"/*.vbproj | sed 's/<RootNamespace>//')
    for class in $(grep -hoE "^Public (NotInheritable )?Class [A-Za-z0-9_]+Tests\b" "$project"/*.vb | awk '{print $NF}'); do
        class="${namespace:+$namespace.}$class"
        log=$(mktemp)
        # Mono's X11 driver now and then dies with a SIGSEGV in native code (seen in XDrawLine), so a run that ends
        # without a result is run once more; a test that fails still counts at once.
        for attempt in 1 2; do
            home=$(mktemp -d)
            # the runner's folder is the test process's base folder (|DataDirectory|): a fresh copy each run
            cp -r "$(dirname "$runner")" "$home/runner"
            # ptyshim.so (stubs/CommandStation) lets Mono's SerialPort open the command-station stand-in's pseudo-terminal.
            (cd "$(dirname "$tests")" && LD_PRELOAD="$(ls "$PWD/ptyshim.so" 2>/dev/null)" HOME="$home" MONO_REGISTRY_PATH="$home/registry" \
                timeout 900 xvfb-run -a -s "-screen 0 1280x1024x24" \
                mono "$home/runner/xunit.console.exe" "$(basename "$tests")" -class "$class" -parallel none -noappdomain) 2>&1 | tee "$log"
            rm -rf "$home"
            grep -qE "Total: [0-9]+" "$log" && break
        done
        summary=$(grep -oE "Total: [0-9]+, Errors: [0-9]+, Failed: [0-9]+, Skipped: [0-9]+" "$log" | tail -1)
        if [ -z "$summary" ]; then
            echo "$class: the test run ended without a result"
            failed=$((failed + 1))
        else
            read -r total errors fails skipped <<<"$(echo "$summary" | grep -oE "[0-9]+" | tr '\n' ' ')"
            passed=$((passed + total - fails - skipped))
            failed=$((failed + fails + errors))
        fi
        rm -f "$log"
    done
done
echo "$passed passed, $failed failed"
[ "$failed" -eq 0 ]
