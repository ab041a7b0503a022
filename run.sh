#!/bin/bash
# Starts elbeVio (default) or ixteNia under Mono, after ./build.sh.
#   ./run.sh [elbeVio|ixteNia] [DATA_FOLDER]
# DATA_FOLDER becomes the registry value DataPath that both programs read (without it the stored one
# stays, ~/elbeVio-data the first time); the data-folder templates are copied into it when missing.
# Without a DISPLAY it runs under Xvfb with the openbox window manager.
set -euo pipefail
ROOT=$(cd "$(dirname "$0")" && pwd)
PROG=${1:-elbeVio}
BIN=$ROOT/elbeVio/bin/${CONF:-Release}/net48

DATA=$(python3 - "${2:-}" <<'PY'
import os, sys, xml.etree.ElementTree as ET
d = os.path.expanduser('~/.mono/registry/CurrentUser/software/elbevio')
os.makedirs(d, exist_ok=True)
f = os.path.join(d, 'values.xml')
root = ET.parse(f).getroot() if os.path.exists(f) else ET.Element('values')
v = next((e for e in root if e.get('name') == 'DataPath'), None)
if v is None:
    v = ET.SubElement(root, 'value', name='DataPath', type='string')
if sys.argv[1] or not v.text:
    v.text = os.path.abspath(os.path.expanduser(sys.argv[1] or '~/elbeVio-data'))
os.makedirs(v.text, exist_ok=True)
ET.ElementTree(root).write(f)
print(v.text)
PY
)
mkdir -p "$DATA/Templates"
cp -rn "$BIN/Templates/." "$DATA/Templates/"
# The key under which Windows registers the full .NET Framework 4 (Mono is the full 4.x framework):
# the crash report looks for it in LocalMachine, which Mono keeps in /etc/mono/registry.
mkdir -p "${MONO_REGISTRY_PATH:-/etc/mono/registry}/LocalMachine/software/microsoft/.netframework/v4.0.30319/skus/.netframework,version=v4.0"

export MONO_IOMAP=all
# The users' culture: the stored values are in Czech format (Mono carries its own culture data).
unset LC_ALL; export LANG=cs_CZ.UTF-8
# Windows' file manager: the stand-in stubs/explorer/explorer.exe.
export PATH="$ROOT/stubs/explorer:$PATH"
# The programs start each other as App.Path & "\x.exe": Mono then takes the folder above as the
# application base, so the assemblies are looked up here too.
export MONO_PATH="$BIN"
cd "$BIN"   # Mono finds libfbembed.so only in the current folder
if [ -n "${DISPLAY:-}" ]; then
  exec mono "$PROG.exe"
else
  # with a window manager, as the programs' users have one
  exec xvfb-run -a -s "-screen 0 1280x1024x24" sh -c 'openbox & exec mono "$0"' "$PROG.exe"
fi
