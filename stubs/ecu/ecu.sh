# Stand-in for the ECU device: starts and stops the ECU simulator (ecu_sim.py) and builds the LD_PRELOAD shim the program needs to open it (run with bash).
#   ecu.sh start [--com N] [--dir DIR] [--unit imp8|imp6] [--data FILE] [--control PORT]
#       starts the simulator on a pseudo-terminal, links it as DIR/COM<N> (default ./COM7) and
#       registers COM<N> under HKLM\HARDWARE\DEVICEMAP\SERIALCOMM in Mono's registry
#       ($MONO_REGISTRY_PATH or /etc/mono/registry); prints pty=, link=, control=, preload=
#   ecu.sh stop                         stops it and removes the link and the registry value
#   ecu.sh shim                         builds the shim (gcc) and prints its path
#   ecu.sh run [start options] -- COMMAND...
#       start, run COMMAND with LD_PRELOAD=<shim>, stop; exits with COMMAND's status
# State (pid, control port, pty, log ecu.log): $ECU_STATE, default ${TMPDIR:-/tmp}/ecu-sim.
set -euo pipefail
here="$(cd "$(dirname "$0")" && pwd)"
state="${ECU_STATE:-${TMPDIR:-/tmp}/ecu-sim}"
mkdir -p "$state"

shim() {
  local so="$state/ptyshim.so"
  if [[ ! -f "$so" || "$here/ptyshim.c" -nt "$so" ]]; then
    gcc -shared -fPIC -O2 -o "$so" "$here/ptyshim.c" -ldl
  fi
  echo "$so"
}

stop() {
  if [[ -f "$state/pid" ]]; then
    local pid; pid="$(cat "$state/pid")"
    if kill -0 "$pid" 2>/dev/null; then
      kill -TERM "$pid"
      for _ in $(seq 50); do kill -0 "$pid" 2>/dev/null || break; sleep 0.1; done
    fi
    rm -f "$state/pid" "$state/control" "$state/pty" "$state/link"
  fi
}

start() {
  stop
  local so; so="$(shim)"
  rm -f "$state/control"
  nohup python3 "$here/ecu_sim.py" --state "$state" "$@" >>"$state/ecu.log" 2>&1 </dev/null &
  local pid=$!
  for _ in $(seq 100); do
    [[ -s "$state/control" ]] && break
    kill -0 "$pid" 2>/dev/null || { tail -5 "$state/ecu.log" >&2; exit 1; }
    sleep 0.05
  done
  [[ -s "$state/control" ]] || { echo "ecu.sh: the simulator did not start" >&2; kill "$pid"; exit 1; }
  echo "pty=$(cat "$state/pty")"
  echo "link=$(cat "$state/link")"
  echo "control=$(cat "$state/control")"
  echo "preload=$so"
}

case "${1:-}" in
  start) shift; start "$@" ;;
  stop) stop ;;
  shim) shim ;;
  run)
    shift; opts=()
    while [[ $# -gt 0 && "$1" != "--" ]]; do opts+=("$1"); shift; done
    [[ "${1:-}" == "--" ]] && shift
    start "${opts[@]}" >/dev/null
    status=0
    LD_PRELOAD="$(shim)${LD_PRELOAD:+:$LD_PRELOAD}" "$@" || status=$?
    stop
    exit "$status" ;;
  *) awk '/^#/ { sub(/^# ?/, ""); print; next } { exit }' "$0"; exit 2 ;;
esac
