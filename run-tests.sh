#!/bin/bash
# Builds both programs, the stand-ins and the tests into bin/, then runs the tests under Mono in a
# virtual X display and prints one line 'N passed, N failed, N skipped'.
set -u
cd "$(dirname "$0")"
for p in 001_lorriren/src/lorriren.vbproj 002_updateVersion/src/updateVersion.vbproj stubs/*/*.vbproj tests/tests.vbproj; do
  [ -f "$p" ] || continue
  dotnet build "$p" -c Release -nologo -v:q || exit 1
done
export MONO_IOMAP=all MONO_BROWSER_ENGINE=webkit
export HOME="$(mktemp -d)"   # GetSetting/SaveSetting and My.Settings of the tests stay apart
cd bin
rm -f ../test-results.xml
# -noappdomain: no unload of a test domain at the end (it once hung there on a timer thread)
xvfb-run -a -s "-screen 0 1024x768x24" mono --debug xunit.console.exe tests.dll -xml ../test-results.xml -noshadow -noappdomain -parallel none "$@"
rc=$?
a=$(grep -o '<assembly [^>]*>' ../test-results.xml 2>/dev/null | head -1)
p=$(sed -n 's/.* passed="\([0-9]*\)".*/\1/p' <<<"$a"); f=$(sed -n 's/.* failed="\([0-9]*\)".*/\1/p' <<<"$a"); s=$(sed -n 's/.* skipped="\([0-9]*\)".*/\1/p' <<<"$a")
echo "${p:-0} passed, ${f:-0} failed, ${s:-0} skipped"
exit $rc
