#!/usr/bin/env bash
# Builds the program, the stand-ins and the tests, then runs every test under Mono on an X
# display: the one in DISPLAY, or an Xvfb of its own, stopped afterwards.
set -eu
cd "$(dirname "$0")/.."
dotnet build tests/DorviRia.Tests.vbproj -nologo -v quiet
bin="$PWD/tests/bin/Debug/net48"
if [ -z "${DISPLAY:-}" ]; then
  n=90
  while [ -e "/tmp/.X11-unix/X$n" ] || [ -e "/tmp/.X$n-lock" ]; do n=$((n + 1)); done
  Xvfb ":$n" -screen 0 1600x900x24 -nolisten tcp >/dev/null 2>&1 &
  xvfb=$!
  export DISPLAY=":$n"
  for _ in $(seq 50); do [ -e "/tmp/.X11-unix/X$n" ] && break; sleep 0.1; done
  # A window manager, as on a desktop: it gives the main window back its focus after a dialog.
  openbox --sm-disable >/dev/null 2>&1 &
  wm=$!
  trap 'kill $wm $xvfb' EXIT
  for _ in $(seq 50); do xprop -root _NET_SUPPORTING_WM_CHECK 2>/dev/null | grep -q window && break; sleep 0.1; done
fi
export MONO_IOMAP=all PATH="$bin/HID Bootloader:$PATH"
cd "$bin"
status=0
mono xunit.console.exe DorviRia.Tests.exe -noshadow -parallel none | tee test-output.txt || status=$?
summary=$(grep -o 'Total: [0-9]*, Errors: [0-9]*, Failed: [0-9]*, Skipped: [0-9]*' test-output.txt | tail -1)
if [ -n "$summary" ]; then
  set -- $(echo "$summary" | tr -dc '0-9 ')
  echo "tests: $(($1 - $2 - $3 - $4)) passed, $(($2 + $3)) failed, $4 skipped"
fi
exit $status
