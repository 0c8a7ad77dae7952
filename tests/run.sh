#!/bin/bash
# Builds the program, the controller stand-in and the tests, then runs the tests inside the
# program's network namespace under Xvfb, with the stand-in running in its own namespace.
set -e
cd "$(dirname "$0")/.."
dotnet build stubs/Controller.vbproj -v q -nologo
dotnet build tests/FendaNix.Tests.vbproj -v q -nologo
work=$(mktemp -d /tmp/fendanix.XXXX)
bash stubs/net.sh "$work/tftp"
pkill -f "Xvfb :91" && sleep 1 || true
rm -f /tmp/.X91-lock /tmp/.X11-unix/X91
ip netns exec fnprog Xvfb :91 -screen 0 1280x1024x24 > /dev/null 2>&1 &
sleep 2
export FENDANIX_TFTP="$work/tftp"
ip netns exec fnprog env DISPLAY=:91 MONO_IOMAP=all dotnet test tests/FendaNix.Tests.vbproj --no-build "$@"
