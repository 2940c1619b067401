#!/usr/bin/env bash
# Builds the program and its tests, lays out the tests' folder with the shipped data files and the
# module stand-ins, starts the update server stand-in and the PDF printer, and runs every test
# under Mono and Xvfb, ended after 25 minutes should one hang.
set -e
root=$(cd "$(dirname "$0")/.." && pwd)
cd "$root"
dotnet build tests/RalleLio.Tests.vbproj -nologo -v q
rm -rf .run/pad && mkdir -p .run/pad
cp src/instellingen.fix src/algperc.fix src/openmodu.fix .run/pad/
bash stubs/modules.sh .run/pad
bash stubs/UpdateServer/start.sh
bash stubs/printer.sh 2>/dev/null
export LANG=nl_NL.UTF-8 MONO_IOMAP=all
set +e
xvfb-run -a -s "-screen 0 1280x800x24" timeout -k 10 1500 mono "${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe" \
    tests/bin/Debug/net48/RalleLio.Tests.exe -parallel none -noshadow "$@" 2>&1 | grep --line-buffered -v "Gtk-WARNING\|fallback 'C' locale" | tee .run/tests.log
status=${PIPESTATUS[0]}
sed -n 's/.*Total: \([0-9]*\), Errors: \([0-9]*\), Failed: \([0-9]*\), Skipped: \([0-9]*\).*/\1 \2 \3 \4/p' .run/tests.log |
    awk '{ print "xunit: " $1 - $2 - $3 - $4 " passed, " $2 + $3 " failed, " $4 " skipped" }'
exit $status
