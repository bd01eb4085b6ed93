#!/bin/sh
# Starts the RSI label unit stand-in on a socat pseudo-terminal pair. The program's end is linked as
# $RSI_PORT (default /dev/ttyUSB7, a name Mono's SerialPort.GetPortNames lists), the unit runs on the
# other end; pids and log go to run/ at the repository root. Prints the port name.
set -e
cd "$(dirname "$0")"
RUN=../../run
PORT=${RSI_PORT:-/dev/ttyUSB7}
EXE=bin/Debug/net48/RsiUnit.exe
if [ ! -f $EXE ] || [ -n "$(find . -maxdepth 1 \( -name '*.vb' -o -name '*.vbproj' \) -newer $EXE)" ]; then
  dotnet build RsiUnit.vbproj -v q -nologo >&2
fi
mkdir -p $RUN
# Mono's SerialPort.Open sets DTR/RTS by an ioctl that a pseudo-terminal refuses (ENOTTY; Mono
# forgives only EINVAL), so the user's Mono config sends that one call to libc abs(), which returns
# the descriptor instead of -1. Real serial ports then keep their DTR/RTS lines as they are.
CFG=$HOME/.mono/config
if [ ! -f "$CFG" ]; then
  mkdir -p "$HOME/.mono"
  cat > "$CFG" <<'XML'
<configuration>
  <!-- written by stubs/RsiUnit/start.sh -->
  <dllmap dll="MonoPosixHelper">
    <dllentry dll="libc.so.6" name="set_signal" target="abs"/>
  </dllmap>
  <dllmap dll="MonoPosixHelper" target="$mono_libdir/libMonoPosixHelper.so" os="!windows"/>
</configuration>
XML
elif ! grep -q set_signal "$CFG"; then
  echo "warning: $CFG has no set_signal mapping; Mono can't open the pseudo-terminal" >&2
fi
rm -f $RUN/rsiunit.end
socat pty,raw,echo=0,link="$PORT" pty,raw,echo=0,link=$RUN/rsiunit.end 2>$RUN/rsiunit-socat.log &
echo $! > $RUN/rsiunit-socat.pid
while [ ! -e $RUN/rsiunit.end ] || [ ! -e "$PORT" ]; do sleep 0.1; done
mono $EXE $RUN/rsiunit.end > $RUN/rsiunit.log 2>&1 &
echo $! > $RUN/rsiunit.pid
until grep -q ready $RUN/rsiunit.log 2>/dev/null; do
  kill -0 "$(cat $RUN/rsiunit.pid)" 2>/dev/null || { cat $RUN/rsiunit.log >&2; exit 1; }
  sleep 0.1
done
echo "$PORT" > $RUN/rsiunit.port
echo "$PORT"
