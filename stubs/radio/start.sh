#!/bin/bash
# Stand-in radio, for this program's tests and tries: builds the radio (Radio.vbproj) and the
# pty fix (ptyfix.c), registers the port in Mono's registry and starts socat with the radio
# on a pseudo-terminal linked as COMn in the program's working directory.
#
#   start.sh [-d WORKDIR] [-p COMn] [-- radio options]     (default: -d . -p COM5)
#   radio options: --model NAME --version TEXT --date YYYY-MM-DD --band N --dmo TEXT
#                  --password DIGITS --clock FILE
#
# Build output and the radio's log go to stderr and WORKDIR/radio.log; stdout gets only the
# export lines the program needs, so:  eval "$(bash stubs/radio/start.sh -d W)"
# then start the program in WORKDIR; stop the radio with: kill $RADIO_PID
set -e
HERE=$(cd "$(dirname "$0")" && pwd)
WORK=.
PORT=COM5
while [ $# -gt 0 ]; do
    case "$1" in
        -d) WORK=$2; shift 2 ;;
        -p) PORT=$2; shift 2 ;;
        --) shift; break ;;
        *) echo "start.sh: unknown option $1" >&2; exit 2 ;;
    esac
done
mkdir -p "$WORK"
WORK=$(cd "$WORK" && pwd)
OUT=$HERE/bin

# Build the radio and the pty fix.
dotnet build "$HERE/Radio.vbproj" -nologo -v q -o "$OUT" >&2
gcc -shared -fPIC -o "$OUT/ptyfix.so" "$HERE/ptyfix.c" -ldl >&2

# The port in Mono's registry: HKLM\HARDWARE\DEVICEMAP\SERIALCOMM (key folders lower-case).
REG=$WORK/registry
KEY=$REG/LocalMachine/hardware/devicemap/serialcomm
mkdir -p "$KEY"
cat > "$KEY/values.xml" <<EOF
<values><value name="\\DEVICE\\SERIAL0" type="string">$PORT</value></values>
EOF

# The radio's command line, in a script so that socat's address needs no quoting.
RUN=$WORK/radio-run.sh
{
    printf 'exec mono %q --clock %q' "$OUT/Radio.exe" "$WORK/radio-clock.txt"
    for a in "$@"; do printf ' %q' "$a"; done
    printf '\n'
} > "$RUN"

cd "$WORK"
rm -f radio-clock.txt
[ -L "$PORT" ] && rm -f "$PORT"
socat PTY,link="$PORT",raw,echo=0 EXEC:"bash $RUN" > radio.log 2>&1 < /dev/null &
PID=$!
for i in $(seq 1 100); do
    [ -e "$PORT" ] && break
    sleep 0.1
done
if [ ! -e "$PORT" ]; then
    echo "start.sh: $WORK/$PORT did not appear; see $WORK/radio.log" >&2
    exit 1
fi
echo "start.sh: radio on $WORK/$PORT (socat pid $PID)" >&2

echo "export MONO_REGISTRY_PATH=$(printf %q "$REG")"
echo "export LD_PRELOAD=$(printf %q "$OUT/ptyfix.so")"
echo "export MONO_IOMAP=all"
echo "export RADIO_PID=$PID"
echo "export RADIO_CLOCK=$(printf %q "$WORK/radio-clock.txt")"
echo "cd $(printf %q "$WORK")"
