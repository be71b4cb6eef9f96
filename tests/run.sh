#!/usr/bin/env bash
# Builds the program, the stand-in server and the tests, then runs the tests under mono and Xvfb.
set -euo pipefail
cd "$(dirname "${BASH_SOURCE[0]}")/.."
dotnet build stubs/stubserver.vbproj -c Release -o stubs/bin/stubserver -nologo -v q -clp:ErrorsOnly
dotnet build tests/zenbevex.Tests.vbproj -nologo -v q -clp:ErrorsOnly
cd tests/bin/Debug/net48
MONO_IOMAP=all xvfb-run -a mono xunit.console.exe zenbevex.Tests.dll -noappdomain -parallel none
