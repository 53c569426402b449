#!/usr/bin/env bash
# Builds the program, its stand-ins and the tests, then runs every test under Xvfb and prints "N passed, N failed".
set -uo pipefail
root="$(cd "$(dirname "$0")/.." && pwd)"
dotnet build -nologo -v q "$root/stubs/SqlServer/SqlServer.vbproj" || exit 1
dotnet build -nologo -v q "$root/tests/Tests.vbproj" || exit 1
cd "$root/tests/bin/Debug/net48" && rm -f r.xml
export MONO_IOMAP=all EXCEL_STANDIN_DIR="${EXCEL_STANDIN_DIR:-$(mktemp -d)}"
timeout 1800 xvfb-run -a -s "-screen 0 1400x900x24" mono "$HOME/.nuget/packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe" Tests.dll -xml r.xml -noshadow "$@"
python3 - <<'PY'
import sys, xml.etree.ElementTree as ET
a = ET.parse("r.xml").getroot().find("assembly")
p, f = int(a.get("passed")), int(a.get("failed")) + int(a.get("errors", "0"))
print(f"{p} passed, {f} failed")
sys.exit(1 if f or p == 0 else 0)
PY
