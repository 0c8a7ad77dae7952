#!/bin/bash
# Starts FendaNix on the caller's DISPLAY inside the program's network namespace, with the
# controller stand-in running in its own namespace and the program's fixed addresses set to it.
set -e
cd "$(dirname "$0")/.."
dotnet build src/FendaNix.vbproj -v q -nologo
dotnet build stubs/Controller.vbproj -v q -nologo
bash stubs/net.sh "${FENDANIX_TFTP:-/tmp/fendanix/tftp}"
sed -i 's/value="[0-9.]*"/value="198.18.0.2"/' src/bin/Debug/net48/FendaNix.exe.config
exec ip netns exec fnprog env DISPLAY="$DISPLAY" MONO_IOMAP=all mono src/bin/Debug/net48/FendaNix.exe
