#!/bin/bash
# Test aid, not the product: runs CMD with a stand-in for the module on
# /dev/ttyUSB0 (socat pty pair + DeviceStandIn), then stops them.
# Usage, from the project root: bash stubs/with-device.sh CMD [ARGS...]
# DEVICE_VALUES: values file to start from (default stubs/device-values.txt);
# CMD sees DEVICE_VALUES as a temp copy it may rewrite. DEVICE_LOG: keep the
# stand-in's frame log there.
set -u
stubs=$(cd "$(dirname "$0")" && pwd)
so=$stubs/bin/ptyioctl.so
exe=$stubs/DeviceStandIn/bin/Release/net48/DeviceStandIn.exe

if [ ! -f "$so" ] || [ "$stubs/ptyioctl.c" -nt "$so" ]; then
  mkdir -p "$stubs/bin" && gcc -shared -fPIC -O2 -o "$so" "$stubs/ptyioctl.c" -ldl || exit 1
fi
for f in "$stubs"/DeviceStandIn/*.vb "$stubs"/DeviceStandIn/*.vbproj; do
  if [ ! -f "$exe" ] || [ "$f" -nt "$exe" ]; then
    dotnet build -c Release -nologo -v q "$stubs/DeviceStandIn/DeviceStandIn.vbproj" >&2 || exit 1
    break
  fi
done

# One line at a time on this machine.
exec 9>/tmp/with-device.lock
flock 9

tmp=$(mktemp -d)
pids=()
cleanup() {
  {
    for p in "${pids[@]}"; do kill "$p"; done
    for p in "${pids[@]}"; do wait "$p"; done
  } 2>/dev/null
  rm -rf "$tmp"
}
trap cleanup EXIT
trap 'exit 130' INT
trap 'exit 143' TERM

cp "${DEVICE_VALUES:-$stubs/device-values.txt}" "$tmp/device-values.txt" || exit 1
export DEVICE_VALUES=$tmp/device-values.txt
log=${DEVICE_LOG:-$tmp/device.log}
: > "$log"

[ -L /dev/ttyUSB0 ] && rm -f /dev/ttyUSB0
socat pty,raw,echo=0,link=/dev/ttyUSB0 pty,raw,echo=0,link="$tmp/device-pty" 9>&- &
pids+=($!)
for _ in $(seq 100); do [ -e /dev/ttyUSB0 ] && [ -e "$tmp/device-pty" ] && break; sleep 0.1; done
[ -e /dev/ttyUSB0 ] || { echo "with-device: socat made no /dev/ttyUSB0" >&2; exit 1; }

mono "$exe" "$tmp/device-pty" "$DEVICE_VALUES" >>"$log" 2>&1 9>&- &
pids+=($!)
for _ in $(seq 100); do grep -q '^ready' "$log" && break; sleep 0.1; done
grep -q '^ready' "$log" || { echo "with-device: the stand-in did not start:" >&2; cat "$log" >&2; exit 1; }

LD_PRELOAD=$so${LD_PRELOAD:+:$LD_PRELOAD} "$@" 9>&-
rc=$?
exit $rc
