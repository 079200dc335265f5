#!/usr/bin/env bash
# Starts a program by its part folder (or a folder inside it), for example
#   ./run.sh 003_97kwdtstatus
# under Mono with MONO_IOMAP=all, with the stand-ins beside it. Its window opens on $DISPLAY,
# or in Xvfb where there is no screen. Builds first where nothing is built yet.
set -eu
cd "$(dirname "$0")"
[ $# -ge 1 ] || { echo "usage: $0 PART_FOLDER [ARGS...]" >&2; exit 2; }
part=${1%/}; shift
find_exe() { find "$part" -name '*.exe' -path '*/bin/Debug/*' | awk '{ print length($0), $0 }' | sort -n | head -1 | cut -d' ' -f2-; }
exe=$(find_exe)
[ -n "$exe" ] || { dotnet build build.proj -nologo -v q >&2; exe=$(find_exe); }
[ -n "$exe" ] || { echo "no program in $part" >&2; exit 1; }
export MONO_IOMAP=all
cd "$(dirname "$exe")"
if [ -n "${DISPLAY:-}" ]; then exec mono "$(basename "$exe")" "$@"; fi
exec xvfb-run -a -s "-screen 0 1280x1024x24" mono "$(basename "$exe")" "$@"
