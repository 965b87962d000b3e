#!/bin/sh
# Starts Conversions under Mono with the stand-ins from stubs/ (see README.md).
here=$(cd "$(dirname "$0")" && pwd)
export SystemRoot="${SystemRoot:-$HOME/.conversions}"
mkdir -p "$SystemRoot"
export NUMBER_OF_PROCESSORS="${NUMBER_OF_PROCESSORS:-$(nproc)}"
export MONO_REGISTRY_PATH="$here/stubs/registry"
export MONO_IOMAP=all FONTCONFIG_FILE="$here/stubs/fonts.conf"
export PATH="$here/stubs/bin:$PATH"
exe="$here/src/bin/Debug/net48/Conversions.exe"
[ -f "$exe" ] || dotnet build "$here/src/Conversions.vbproj" >/dev/null || exit 1
if [ -n "$DISPLAY" ]; then exec mono "$exe"; else exec xvfb-run -a mono "$exe"; fi
