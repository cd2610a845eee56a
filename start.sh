#!/usr/bin/env bash
# Builds and starts ScoopTheWeb under Mono, with the stand-ins of stubs/ that it needs: the licence
# server, the PDF printer, Explorer and the program that files open with.
set -e
here="$(cd "$(dirname "$0")" && pwd)"
dotnet build "$here/src/App.vbproj" -v q -nologo >/dev/null
dotnet build "$here/stubs/LicenceServer/LicenceServer.vbproj" -v q -nologo >/dev/null
"$here/stubs/printer" >/dev/null 2>&1 || echo "CUPS did not start: printing will fail" >&2
if ! (exec 3<>/dev/tcp/localhost/8731) 2>/dev/null; then
  mono "$here/stubs/LicenceServer/bin/Debug/net48/LicenceServer.exe" >/dev/null 2>&1 &
fi
# Printing hands an upper-cased copy of its temp path back to the program: the temp folder's path
# must be upper case.
export TMPDIR="${SCOOP_TMPDIR:-/SCOOPTMP}" MONO_IOMAP=all PATH="$here/stubs:$PATH"
mkdir -p "$TMPDIR"
app="$here/src/bin/Debug/net48/ScoopTheWeb.exe"
if [ -n "$DISPLAY" ]; then exec mono "$app"; else exec xvfb-run -a -s "-screen 0 1280x800x24" mono "$app"; fi
