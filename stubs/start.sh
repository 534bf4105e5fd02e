#!/usr/bin/env bash
# Starts the tester against the board's stand-in. Builds the program, the stand-in and the
# serial-lines shim; makes two socat pty pairs in run/ (COM1 and COM2 for the program, board1 and
# board2 for the stand-in); starts the stand-in with this script's arguments as its options;
# points the program's board address at 127.0.0.2; and starts the program from run/ with the shim
# preloaded, on the current display or under xvfb-run where there is none. Arguments after "--"
# are a command to run there instead of the program (the tests). The helpers end with it.
set -e
root=$(cd "$(dirname "$0")/.." && pwd)
run=$root/run
board=()
while [ $# -gt 0 ] && [ "$1" != "--" ]; do board+=("$1"); shift; done
[ "${1:-}" = "--" ] && shift
dotnet build "$root/src" -v q -nologo > /dev/null
dotnet build "$root/stubs/Board" -v q -nologo > /dev/null
rm -rf "$run" && mkdir -p "$run" && cd "$run"
cp -r "$root/src/bin/Debug/net48/." .
sed -i 's/192\.168\.254\.242/127.0.0.2/' WindowsApplication1.exe.config
gcc -shared -fPIC -o serial_lines.so "$root/stubs/serial_lines.c" -ldl
socat pty,link=COM1,raw,echo=0 pty,link=board1,raw,echo=0 & helpers=$!
socat pty,link=COM2,raw,echo=0 pty,link=board2,raw,echo=0 & helpers="$helpers $!"
while [ ! -e COM1 ] || [ ! -e COM2 ]; do sleep 0.1; done
mono "$root/stubs/Board/bin/Debug/net48/Board.exe" "${board[@]}" & helpers="$helpers $!"
trap 'kill $helpers 2> /dev/null' EXIT
[ $# -eq 0 ] && set -- mono WindowsApplication1.exe
[ -z "${DISPLAY:-}" ] && set -- xvfb-run -a -s "-screen 0 1024x768x24" "$@"
LD_PRELOAD=$run/serial_lines.so "$@"
