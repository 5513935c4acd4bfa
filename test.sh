#!/usr/bin/env bash
# The README's one command: builds every part of the suite and runs the tests (under Mono, with a display).
set -euo pipefail
cd "$(dirname "$0")"
export MONO_IOMAP=all
# The licence code checks the connection by pinging the address of the machine setting InternetCheckHost:
# here it points at this machine.
# The machine keys of the suite exist on an installed machine (Mono reports a read under a missing one as an error).
csharp -e 'var m = Microsoft.Win32.Registry.LocalMachine; m.CreateSubKey(@"SOFTWARE\SELRILIN\Network").SetValue("InternetCheckHost", "127.0.0.1"); m.CreateSubKey(@"SOFTWARE\SELRILIN\Licence").Close(); m.CreateSubKey(@"SOFTWARE\SELRILIN\SELREVEL\SSAPPLICATION").Close();'
dotnet build SelRevel.sln -nologo -v q
# The tests write the suite's user settings (Mono's registry lies under HOME) and the data those point at: they run in
# a HOME of their own, so that a user's settings and data (./setup.sh) stay as they are.
TEST_HOME="$(mktemp -d)"
run_tests() {
  DOTNET_CLI_HOME="$HOME" HOME="$TEST_HOME" xvfb-run -a -s "-screen 0 1280x1024x24" dotnet test tests/SuiteTests/SuiteTests.vbproj --no-build -nologo --blame-hang-timeout 10m \
    --logger "trx;LogFileName=results.trx" --results-directory bin/TestResults 2>&1 | tee bin/test.log
}
# Mono's runtime now and then crashes the test host at the end of a run (double free in its native code): the
# run is made again once then; a test that fails, fails again.
if ! run_tests; then
  grep -q "Test host process crashed" bin/test.log || exit 1
  echo "The test host crashed: the tests run again."
  run_tests
fi
# The plain closing line: N passed, N failed.
python3 - <<'PY'
import re,glob
t=open(glob.glob('bin/TestResults/results.trx')[0]).read()
c=lambda k: re.search(r'<Counters[^>]*\b'+k+r'="(\d+)"',t).group(1)
print(f"{c('passed')} passed, {c('failed')} failed")
PY
