#!/bin/bash
# Builds LanneRa and its tests, then runs the tests under Mono on a virtual display, with the
# culture, path mapping and stand-in sound card of the README's start command.
# Extra arguments go to the xunit console runner (e.g. -method "*Start*").
root=$(cd "$(dirname "$0")/.." && pwd)
dotnet build "$root/tests/LanneRa.Tests.vbproj" -nologo -v q || exit 1
cd "$root/tests/bin/Debug/net48" || exit 1
log=$(mktemp)
LANG=ru_RU.UTF-8 MONO_IOMAP=all ALSA_CONFIG_PATH=/usr/share/alsa/alsa.conf:$root/stubs/asound.conf \
    xvfb-run -a -s "-screen 0 1280x1024x24" bash -c 'openbox & sleep 1; exec timeout 900 mono xunit.console.exe LanneRa.Tests.dll -noshadow "$@"' - "$@" 2>&1 |
    grep -v "Gtk-WARNING\|fallback 'C' locale" | tee "$log"
status=${PIPESTATUS[0]}
# The runner's summary as one closing line: "N passed, N failed".
sed -n 's/.*Total: \([0-9]*\), Errors: \([0-9]*\), Failed: \([0-9]*\), Skipped: \([0-9]*\).*/\1 \2 \3 \4/p' "$log" |
    { read -r total errors failed skipped && echo "$((total - failed - skipped)) passed, $((failed + errors)) failed"; }
rm -f "$log"
exit "$status"
