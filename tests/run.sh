#!/bin/bash
# Builds the program, its stand-ins and its tests, runs the tests under Xvfb and prints the totals
# as "N passed, N failed". Exits non-zero when a test fails.
set -e
cd "$(dirname "$0")/.."
root=$PWD
dotnet build tests -nologo -v q
dotnet build stubs/radio -nologo -v q
gcc -shared -fPIC -o stubs/ptyline/ptyline.so stubs/ptyline/ptyline.c -ldl
gcc -shared -fPIC -DPIC -o stubs/sound/asound.conf.so stubs/sound/sound.c -lasound
runner=$(dotnet msbuild tests -getProperty:NuGetPackageRoot)xunit.runner.console/2.9.3/tools/net48/xunit.console.exe
cd tests/bin/Debug/net48
# The runner is started from beside the program, whose Application.StartupPath is then its own
# folder (the help PDF is looked for there).
cp "$(dirname "$runner")"/xunit.console.exe* "$(dirname "$runner")"/xunit.runner.*.dll .
rm -f devices.txt results.xml
set +e
# The radio tests open the stand-in's pty: the pty library must be loaded into the test process.
MONO_IOMAP=all timeout 1200 xvfb-run -a -s "-screen 0 1280x1024x24" env LD_PRELOAD="$root/stubs/ptyline/ptyline.so" \
    ALSA_CONFIG_PATH="$root/stubs/sound/asound.conf" SOUND_OUTPUT_FILE="$PWD/sound-output.raw" \
    mono xunit.console.exe FENMERIA.Tests.dll -noshadow -xml results.xml
status=$?
set -e
python3 - <<'PY'
import xml.etree.ElementTree as ET
a = ET.parse("results.xml").getroot().find("assembly")
print(f"{int(a.get('passed'))} passed, {int(a.get('failed')) + int(a.get('errors', 0))} failed, {a.get('skipped')} skipped")
PY
exit $status
