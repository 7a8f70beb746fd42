#!/bin/bash
# Stand-in for cmd.exe, which ComSpec names on Windows. Handles only what the programs run through
# it: `/c start "" "FILE"`, opening FILE in its associated program. Here FILE is opened with
# xdg-open where there is one, else its path is printed; a missing FILE fails with exit code 1.
# A Windows-style FILE (backslashes) is turned into a Linux path when it does not exist as given.
if [ "${1,,}" != /c ] || [ "${2,,}" != start ] || [ $# -ne 4 ]; then
    echo "cmd stand-in: only /c start \"\" FILE is handled: $*" >&2
    exit 1
fi
file=$4
[ -e "$file" ] || file=${file//\\//}
if [ ! -e "$file" ]; then
    echo "cmd stand-in: file not found: $4" >&2
    exit 1
fi
if command -v xdg-open >/dev/null; then
    exec xdg-open "$file"
fi
echo "$file"
