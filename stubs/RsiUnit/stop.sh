#!/bin/sh
# Stops the RSI label unit stand-in started by start.sh.
cd "$(dirname "$0")"
RUN=../../run
for p in rsiunit rsiunit-socat; do
  [ -f $RUN/$p.pid ] && kill "$(cat $RUN/$p.pid)" 2>/dev/null
  rm -f $RUN/$p.pid
done
sleep 0.3
[ -f $RUN/rsiunit.port ] && [ -L "$(cat $RUN/rsiunit.port)" ] && rm -f "$(cat $RUN/rsiunit.port)"
rm -f $RUN/rsiunit.port $RUN/rsiunit.end
exit 0
