#!/usr/bin/env bash
# Builds the program and the tests, then runs the tests under Mono and Xvfb (README: build and test).
set -euo pipefail
cd "$(dirname "$0")/.."
dotnet build tests/HGM8100N.Tests.vbproj -nologo -v q
# The serial-line tests open a pseudo-terminal, which Mono's SerialPort opens only with the shim.
gcc -shared -fPIC -o tests/bin/ptyshim.so stubs/ptyshim/ptyshim.c -ldl
cd tests/bin/Debug/net48
LD_PRELOAD=$PWD/../../ptyshim.so MONO_IOMAP=all xvfb-run -a -s "-screen 0 1280x1024x24" mono xunit.console.exe HGM8100N.Tests.dll -parallel none -xml results.xml "$@"
# The closing line in the plain form: "N passed, N failed, N skipped".
python3 -c 'import xml.etree.ElementTree as E; a=E.parse("results.xml").getroot().find("assembly"); t=int(a.get("total")); f=int(a.get("failed"))+int(a.get("errors")); s=int(a.get("skipped")); print("%d passed, %d failed, %d skipped" % (t-f-s, f, s))'
