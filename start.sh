#!/usr/bin/env bash
# Builds DVProbe and the modulator and bootloader stand-ins, serves the modulator stand-in on a pty
# pair and starts DVProbe on $DISPLAY. Type /tmp/dvprobe-COM1 into the ComPort box and press Connect.
set -e
cd "$(dirname "$0")"
dotnet build src/DVProbe.vbproj -nologo -v q -clp:ErrorsOnly
dotnet build stubs/ModulatorStub/ModulatorStub.vbproj -nologo -v q -clp:ErrorsOnly
dotnet build stubs/Bootloader/Bootloader.vbproj -nologo -v q -clp:ErrorsOnly
export LD_PRELOAD="$PWD/stubs/ModulatorStub/bin/Debug/libptyioctl.so"
socat pty,raw,echo=0,link=/tmp/dvprobe-COM1 pty,raw,echo=0,link=/tmp/dvprobe-modulator & pair=$!
trap 'kill $pair $device 2>/dev/null' EXIT
while [ ! -e /tmp/dvprobe-modulator ]; do sleep 0.1; done
mono stubs/ModulatorStub/bin/Debug/ModulatorStub.exe /tmp/dvprobe-modulator & device=$!
cd src/bin/Debug && mono DVProbe.exe
