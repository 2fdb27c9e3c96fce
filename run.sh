#!/usr/bin/env bash
# Builds PCFinder, RunUpdate, the tests and the installer stand-in, then runs one of them inside
# the project's own network namespace (stubs/testlan.sh) under Mono, with MONO_IOMAP=all and an
# Xvfb display when none is set. Run as root from anywhere:
#   bash run.sh test        the tests
#   bash run.sh pcfinder    PCFinder, with the stand-in update server (stubs/server on port 80)
#   bash run.sh runupdate   RunUpdate, from bin/ beside PCFinder.exe, with the stand-in installer
set -eu
cd "$(dirname "$0")"
RUN=${TMPDIR:-/tmp}/pcfinder-run
mkdir -p "$RUN"
case "${1:-}" in
  test|pcfinder|runupdate) ;;
  *) echo "usage: bash run.sh test|pcfinder|runupdate" >&2; exit 2 ;;
esac

# Restore and build here: the namespace reaches no registry.
dotnet build PCFinder.Tests/PCFinder.Tests.vbproj -nologo -v:q
bash stubs/testlan.sh up

stop() {
  for p in "$RUN"/*.pid; do [ -f "$p" ] && kill "$(cat "$p")" 2>/dev/null; rm -f "$p"; done
  bash stubs/testlan.sh down
}
trap stop EXIT
if [ -z "${DISPLAY:-}" ]; then
  n=77; while [ -e "/tmp/.X$n-lock" ]; do n=$((n + 1)); done
  Xvfb ":$n" -screen 0 1280x1024x24 -nolisten tcp >"$RUN/xvfb.log" 2>&1 & echo $! >"$RUN/xvfb.pid"
  export DISPLAY=":$n"
  sleep 1
fi
in_ns=(ip netns exec pcfinder env MONO_IOMAP=all DISPLAY="$DISPLAY")
# A program that PCFinder or RunUpdate starts by its backslash path gets its folder as StartupPath
# but not as Mono's assembly folder, so MONO_PATH names bin/ for PCFinder's own DLLs.
in_bin=("${in_ns[@]}" MONO_PATH="$PWD/bin")

case "${1:-}" in
  test)
    "${in_ns[@]}" mono PCFinder.Tests/bin/xunit.console.exe PCFinder.Tests/bin/PCFinder.Tests.dll -noappdomain ;;
  pcfinder)
    "${in_ns[@]}" python3 -m http.server 80 --bind 127.0.0.1 --directory stubs/server >"$RUN/server.log" 2>&1 &
    echo $! >"$RUN/server.pid"
    "${in_bin[@]}" mono bin/PCFinder.exe ;;
  runupdate)
    # RunUpdate runs the installer that PCFinder has downloaded: the stand-in, unless one is there.
    cp -n stubs/server/Update.exe bin/
    "${in_bin[@]}" mono bin/RunUpdate.exe ;;
esac
# After Download Update, or from RunUpdate, RunningUpdate.exe or PCFinder.exe still runs: wait.
while pgrep -f 'bin.(PCFinder|RunningUpdate)\.exe' >/dev/null; do sleep 1; done
