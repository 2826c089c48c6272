#!/usr/bin/env bash
# Builds the program and its tests, starts the stand-ins and Xvfb, runs the xunit tests under Mono.
# Prints "N passed, N failed" and exits non-zero on any failure.
set -euo pipefail
cd "$(dirname "$0")/.."
export MONO_IOMAP=all
# The program is Italian: numbers and dates are read and written in the it-IT culture.
export LANG=it_IT.UTF-8
# No sound card here: the program's beeps go to a null sound device (stubs/Audio).
export ALSA_CONFIG_PATH="/usr/share/alsa/alsa.conf:$(pwd)/stubs/Audio/asound.conf"
# Mono's file dialog opens first in the desktop folder; a bare machine has none, and the dialog then
# stops on a warning box.
mkdir -p "$HOME/Desktop"
dotnet build tests/ObveVik.Tests/ObveVik.Tests.vbproj -nologo -v q -c Debug
# CI starts from an empty data folder, so the schema is loaded fresh.
export OBVEVIK_DATA="${OBVEVIK_DATA:-/tmp/obvevik-data}"
[ "${CI:-}" = "true" ] && rm -rf "$OBVEVIK_DATA"
bash stubs/start-services.sh
if [ -z "${DISPLAY:-}" ]; then
  export DISPLAY=:97
  pgrep -f "Xvfb :97" >/dev/null || (Xvfb :97 -screen 0 1366x900x24 >/dev/null 2>&1 &)
  sleep 1
fi
OUT=tests/ObveVik.Tests/bin/Debug/net48
# The runner sits beside the program, so Application.StartupPath is the program's folder
# (its Configurazione folder, licence file and config) as when the program runs.
cp -n ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net48/* "$OUT/"
set +e
(cd "$OUT" && mono xunit.console.exe ObveVik.Tests.dll -noshadow -parallel none -xml results.xml)
rc=$?
set -e
python3 - "$OUT/results.xml" "$rc" <<'PY'
import sys, xml.etree.ElementTree as ET
try:
    a = ET.parse(sys.argv[1]).getroot().find('assembly')
    p, f, e = int(a.get('passed')), int(a.get('failed')), int(a.get('errors', 0))
    for t in a.iter('test'):
        if t.get('result') == 'Fail':
            m = t.find('failure/message')
            print('FAIL', t.get('name'), ':', (m.text or '').strip()[:400] if m is not None else '')
except Exception:
    p, f, e = 0, 1, 0
print(f"{p} passed, {f + e} failed")
sys.exit(1 if (f + e) or p == 0 or sys.argv[2] != '0' else 0)
PY
