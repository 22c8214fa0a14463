# Sourced by the scripts: repository root, Mono's path mapping, and an X display (a fresh Xvfb when none is up).
export MONO_IOMAP=all
root="$(cd "$(dirname "${BASH_SOURCE[0]}")/.." && pwd)"
start_display() {
  local n="${DISPLAY:-}"; n="${n#:}"; n="${n%%.*}"
  if [ -n "$n" ] && [ -e "/tmp/.X11-unix/X$n" ]; then return; fi
  export DISPLAY=:77
  if ! [ -e /tmp/.X11-unix/X77 ]; then
    Xvfb :77 -screen 0 1400x900x24 -nolisten tcp >/dev/null 2>&1 &
    for _ in $(seq 1 50); do [ -e /tmp/.X11-unix/X77 ] && break; sleep 0.1; done
  fi
}
