# Shared environment of the test and start commands: day-first culture, Mono path mapping, a display,
# and the stand-in printer (cups-pdf as default printer PDF: a printed report lands as a PDF in ~/PDF).
export LANG=en_GB.UTF-8 MONO_IOMAP=all
if [ -z "$DISPLAY" ]; then
    export DISPLAY=:99
    pgrep -x Xvfb >/dev/null || (Xvfb :99 -screen 0 1366x768x24 >/dev/null 2>&1 &)
    sleep 1
fi
if command -v cupsd >/dev/null 2>&1; then
    pgrep -x cupsd >/dev/null || { cupsd; sleep 1; }
    if ! lpstat -d 2>/dev/null | grep -q ": PDF"; then
        lpadmin -p PDF -v cups-pdf:/ -E -m lsb/usr/cups-pdf/CUPS-PDF_opt.ppd >/dev/null 2>&1 || lpadmin -p PDF -v cups-pdf:/ -E >/dev/null 2>&1
        lpadmin -d PDF >/dev/null 2>&1
    fi
fi
