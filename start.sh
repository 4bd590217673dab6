#!/usr/bin/env bash
# Starts FenviNo under Mono: builds src/ first when its program is missing, then runs it with
# the arguments given (a design file to open, or a batch switch and its file).
here=$(cd "$(dirname "$0")" && pwd)
exe="$here/src/bin/Debug/net48/FenviNo.exe"
if [ ! -f "$exe" ]; then
  dotnet build "$here/src/FenviNo.vbproj" -nologo -v q || exit 1
fi
export USERPROFILE="${USERPROFILE:-$HOME}"
export MONO_IOMAP=all
export PATH="$here/stubs:$PATH"
exec mono "$exe" "$@"
