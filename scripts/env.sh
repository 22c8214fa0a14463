# Sourced by the scripts: repository root, Mono's path mapping, and an X display (a fresh Xvfb when none is up).
export MONO_IOMAP=all
root="$(cd "$(dirname "${BASH_SOURCE[0]}")/.." && pwd)"
# True when X server :$1 is running (its lock file names a live process).
display_up() { [ -e "/tmp/.X11-unix/X$1" ] && [ -f "/tmp/.X$1-lock" ] && kill -0 "$(tr -d ' ' < "/tmp/.X$1-lock")" 2>/dev/null; }
start_display() {
  local n="${DISPLAY:-}"; n="${n#:}"; n="${n%%.*}"
  if [ -n "$n" ] && display_up "$n"; then return; fi
  export DISPLAY=:77
  if ! display_up 77; then
    rm -f /tmp/.X77-lock /tmp/.X11-unix/X77
    Xvfb :77 -screen 0 1400x900x24 -nolisten tcp >/dev/null 2>&1 &
    for _ in $(seq 1 50); do display_up 77 && break; sleep 0.1; done
  fi
}
