#!/usr/bin/env bash
# Starts the program as a user runs it, on the X display in DISPLAY: builds it, flashes
# default.hex into the pad stand-in where it has no firmware yet, starts the pad in the
# background (it reads its commands from this terminal), then the program.
set -eu
cd "$(dirname "$0")"
dotnet build src/DorviRia.vbproj -nologo -v quiet
dotnet build stubs/urp/urp.vbproj -nologo -v quiet
bin="$PWD/src/bin/Debug/net48"
export MONO_IOMAP=all PATH="$bin/HID Bootloader:$PATH"
export URP_FLASH_DIR="${URP_FLASH_DIR:-${TMPDIR:-/tmp}}"
if [ ! -f "$URP_FLASH_DIR/urp-firmware.hex" ]; then
  mono "$bin/HID Bootloader/HIDBootloader.exe" 0x04D8 0x003C "$bin/HEX Files/default.hex"
fi
mono stubs/urp/bin/Debug/net48/urp.exe <&0 &
pad=$!
trap 'kill $pad 2>/dev/null' EXIT
cd "$bin"
mono DorviRia.exe
