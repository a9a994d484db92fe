#!/usr/bin/env bash
# bash run.sh test  : installs what is missing, builds everything and runs all tests under Mono in Xvfb.
# bash run.sh start : builds, then starts the example host (002) with the stand-ins in stubs/; type
#                     commands such as basic.licence.demo.key on its standard input.
set -euo pipefail
cd "$(dirname "$0")"
ROOT=$PWD
need=""
for p in mono-devel xvfb xauth libgdiplus; do dpkg -s "$p" >/dev/null 2>&1 || need="$need $p"; done
if [ -n "$need" ]; then
  apt-get update -qq && DEBIAN_FRONTEND=noninteractive apt-get install -y -qq $need >/dev/null
fi
dotnet build SceyeSphere.slnx -nologo -v q -clp:ErrorsOnly >&2

# Everything a run writes (AppData, Mono's registry, exports) stays under RUN.
RUNNER=$(ls "${NUGET_PACKAGES:-$HOME/.nuget/packages}"/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe)
RUN=${RUN:-$ROOT/out/run}
rm -rf "$RUN" && mkdir -p "$RUN/AppData" "$RUN/registry" "$RUN/home/Desktop" "$RUN/tmp"
export MONO_IOMAP=all AppData=$RUN/AppData MONO_REGISTRY_PATH=$RUN/registry HOME=$RUN/home TMPDIR=$RUN/tmp
export DTWAIN_SOURCES=${DTWAIN_SOURCES:-$ROOT/stubs/DTWAIN/sources}
# The camera stand-in is registered as its installer would; the licence server stand-in listens on
# 127.0.0.1 while the run lasts.
mono stubs/sceye_menucam2/bin/app/sceye-explorer.exe --register "$ROOT/stubs/sceye_menucam2/bin/sceye_menucam2/sceye_menucam2.dll"
mono stubs/LicenceService/bin/LicenceService.exe &
LICENCE_PID=$!
trap 'kill $LICENCE_PID 2>/dev/null || true' EXIT

case "${1:-test}" in
  start)
    if [ -n "${DISPLAY:-}" ]; then mono 002_My/src/bin/App.exe; else xvfb-run -a mono 002_My/src/bin/App.exe; fi
    ;;
  test)
    # A runner that hangs on its way out (seen once under Mono) is ended a minute after it wrote its
    # results, or at the time limit; the results file decides.
    (while [ ! -s "$RUN/results.xml" ]; do sleep 5; done; sleep 60; pkill -f "^mono .*$RUN/results.xml") &
    WATCH_PID=$!
    trap 'kill $LICENCE_PID $WATCH_PID 2>/dev/null || true' EXIT
    xvfb-run -a timeout -k 10 "${TEST_TIMEOUT:-1800}" mono "$RUNNER" tests/jaltaVel.Tests/bin/jaltaVel.Tests.dll \
      -parallel none -noshadow -appdomains denied -xml "$RUN/results.xml" | tee "$RUN/test.log" || true
    passed=$(grep -o ' passed="[0-9]*"' "$RUN/results.xml" 2>/dev/null | head -1 | tr -dc 0-9)
    failed=$(grep -o ' failed="[0-9]*"' "$RUN/results.xml" 2>/dev/null | head -1 | tr -dc 0-9)
    echo "${passed:-0} passed, ${failed:-1} failed"
    [ "${failed:-1}" = 0 ] && [ "${passed:-0}" -gt 0 ]
    ;;
esac
