#!/usr/bin/env bash
# Builds everything and runs every test project under Mono with a virtual display.
# Prints dotnet's summaries, then one line "N passed, N failed"; exits with dotnet's code.
set -o pipefail
cd "$(dirname "$0")"
export MONO_IOMAP=all
export LC_ALL=C.UTF-8     # the tests read the neutral (Spanish) texts unless a test sets Idioma
log=$(mktemp)
xvfb-run -a -s "-screen 0 1280x1024x24" dotnet test TelraTo.sln 2>&1 | tee "$log"
rc=${PIPESTATUS[0]}
passed=$(grep -oE 'Passed: +[0-9]+' "$log" | grep -oE '[0-9]+' | paste -sd+ - | bc)
failed=$(grep -oE 'Failed: +[0-9]+' "$log" | grep -oE '[0-9]+' | paste -sd+ - | bc)
echo "${passed:-0} passed, ${failed:-0} failed"
[ "${passed:-0}" -gt 0 ] || rc=1
exit $rc
