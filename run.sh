#!/bin/bash
# Builds both programs and the licence stand-in, then
#   ./run.sh test        runs all tests
#   ./run.sh selnerel    starts the installer (Selnerel)
#   ./run.sh tachikaze   starts the resident helper (Tachikaze)
#   ./run.sh dialogs     starts the example that opens the start-up and custom-tuning dialogs
# Needs Mono and Xvfb (see .ci/run). The licence stand-in (stubs/LicenseServer) is started on
# port 80 and the code's host names are pointed at this machine by lines in /etc/hosts.
# Extra arguments are passed on to the program (to the test runner for "test").
set -e
cd "$(dirname "$0")"
ROOT=$PWD
export MONO_IOMAP=all
what=${1:-test}; shift || true

dotnet build -v q -nologo 002_Selnerel/src/Selnerel.vbproj ${PRODUCT:+-p:Product="$PRODUCT"} >/tmp/selnerel-build.log || { cat /tmp/selnerel-build.log; exit 1; }
dotnet build -v q -nologo stubs/LicenseServer/LicenseServer.vbproj >/tmp/stub-build.log || { cat /tmp/stub-build.log; exit 1; }
BIN=$ROOT/002_Selnerel/src/bin/Debug/net48

# What the download stand-in serves: the built Tachikaze, the data files shipped with the main
# code, and blank placeholders for the tune-up program's own files and icons.
DL=$ROOT/build/download
mkdir -p "$DL"
for f in Selnerel.exe software.dll Backup.exe repair.exe SelnerelVision.vbe TachikazeVision.vbe RepairVision.vbe UninstallVision.vbe \
         PCPre.ico PCPro.ico PCTune.ico gt.ico jp.ico kaisoku.ico kt.ico nf.ico nln.ico rdx.ico rs.ico sb.ico se.ico sksk.ico sm.ico sso.ico sv.ico; do
  [ -e "$DL/$f" ] || : > "$DL/$f"
done
cp "$BIN/Tachikaze.exe" "$DL/"
cp 002_Selnerel/data/* "$DL/" 2>/dev/null || true

HOSTS="selnerel-tune.example auth.example license.example license-server.example service.example app-server.example"
grep -q "selnerel-tune.example" /etc/hosts || echo "127.0.0.1 $HOSTS" >> /etc/hosts
if ! (exec 3<>/dev/tcp/127.0.0.1/80) 2>/dev/null; then
  mono stubs/LicenseServer/bin/Debug/net48/LicenseServer.exe "$DL" > build/license-server.log 2>&1 </dev/null &
  trap "kill $! 2>/dev/null" EXIT
  for i in $(seq 50); do (exec 3<>/dev/tcp/127.0.0.1/80) 2>/dev/null && break; sleep 0.2; done
fi

# Without a display, a screen of Xvfb's of its own, ended with the command.
gui() {
  [ -n "$DISPLAY" ] && { "$@"; return; }
  local n=90; while [ -e /tmp/.X$n-lock ]; do n=$((n+1)); done
  Xvfb :$n -screen 0 1024x768x24 -nolisten tcp >/dev/null 2>&1 & local xvfb=$!
  for i in $(seq 100); do [ -e /tmp/.X11-unix/X$n ] && break; sleep 0.1; done
  local rc=0; DISPLAY=:$n "$@" || rc=$?
  kill $xvfb; return $rc
}
case $what in
  test)
    dotnet build -v q -nologo tests/Selnerel.Tests/Selnerel.Tests.vbproj >/tmp/test-build.log || { cat /tmp/test-build.log; exit 1; }
    RUNNER=$(ls -d ~/.nuget/packages/xunit.runner.console/*/tools/net472 | tail -1)/xunit.console.exe
    # The tests get a registry, home and desktop of their own, never the machine's.
    SCRATCH=$(mktemp -d)
    export MONO_REGISTRY_PATH=$SCRATCH/registry HOME=$SCRATCH/home
    mkdir -p "$HOME/Desktop"
    cd tests/Selnerel.Tests/bin/Debug/net48
    gui mono "$RUNNER" Selnerel.Tests.exe -noshadow -parallel none -xml "$ROOT/build/results.xml" "$@" || status=$?
    python3 - "$ROOT/build/results.xml" <<'PY'
import sys, xml.etree.ElementTree as ET
a = ET.parse(sys.argv[1]).getroot().find('assembly')
print(f"{a.get('passed')} passed, {int(a.get('failed')) + int(a.get('errors', 0))} failed")
PY
    exit ${status:-0} ;;
  selnerel) gui mono "$BIN/Installer.exe" "$@" ;;
  tachikaze) gui mono "$BIN/Tachikaze.exe" "$@" ;;
  dialogs)
    dotnet build -v q -nologo examples/TuneDialogs/TuneDialogs.vbproj >/tmp/example-build.log || { cat /tmp/example-build.log; exit 1; }
    gui mono examples/TuneDialogs/bin/Debug/net48/TuneDialogs.exe "$@" ;;
esac
