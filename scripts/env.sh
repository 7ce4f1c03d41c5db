# Shared environment of the test and start commands: day-first culture, Mono path mapping, a display.
export LANG=en_GB.UTF-8 MONO_IOMAP=all
if [ -z "$DISPLAY" ]; then
    export DISPLAY=:99
    pgrep -x Xvfb >/dev/null || (Xvfb :99 -screen 0 1366x768x24 >/dev/null 2>&1 &)
    sleep 1
fi
