#!/usr/bin/env bash
# One entry point: `bash build.sh test` builds everything and runs every test;
# `bash build.sh run` builds the program and the phone stand-in, starts the stand-in (if it is not
# running yet) and the program (under Xvfb when there is no display).
set -uo pipefail
cd "$(dirname "$0")"
export MONO_IOMAP=all DOTNET_CLI_TELEMETRY_OPTOUT=1 DOTNET_NOLOGO=1

display() {
  if [ -z "${DISPLAY:-}" ]; then
    Xvfb :99 -screen 0 1280x800x24 >/dev/null 2>&1 &
    export DISPLAY=:99
    for _ in $(seq 1 50); do [ -e /tmp/.X11-unix/X99 ] && break; sleep 0.2; done
  fi
}

case "${1:-test}" in
  test)
    for p in tests/quameVik.Tests/quameVik.Tests.csproj tests/AirClient.Tests/AirClient.Tests.vbproj; do
      dotnet build "$p" -c Debug -nologo -v q || { echo "0 passed, 1 failed (build broke: $p)"; exit 1; }
    done
    display
    runner="$(dotnet nuget locals global-packages -l | sed 's/^global-packages: //')xunit.runner.console/2.9.3/tools/net48/xunit.console.exe"
    log=$(mktemp)
    for _ in 1 2; do
      timeout 300 mono "$runner" tests/quameVik.Tests/bin/Debug/net48/quameVik.Tests.dll tests/AirClient.Tests/bin/Debug/net48/AirClient.Tests.dll -noshadow -parallel none | tee "$log"
      # A busy machine's X server now and then refuses the first connection, and Mono now and then dies
      # natively before its summary: then the run is repeated once.
      grep -q "TEST EXECUTION SUMMARY" "$log" && ! grep -q "Could not open display" "$log" && break
    done
    awk '/Total:/ { gsub(/,/, ""); for (i = 1; i <= NF; i++) { if ($i == "Total:") t += $(i+1); if ($i == "Errors:") e += $(i+1); if ($i == "Failed:") f += $(i+1); if ($i == "Skipped:") s += $(i+1) } }
         END { printf "%d passed, %d failed\n", t - f - s, f + e; exit (f + e > 0 || t == 0) }' \
      <(grep -E "^\s+\S+\s+Total: " "$log")
    ;;
  run)
    for p in stubs/Phone/Phone.csproj AirClient/src/AirClient.vbproj; do
      dotnet build "$p" -c Debug -nologo -v q || exit 1
    done
    # The phone stand-in on 127.0.0.1:8730 (AirSetting.ini), with its sample data, unless it runs.
    if ! (exec 3<>/dev/tcp/127.0.0.1/8730) 2>/dev/null; then
      mono stubs/Phone/bin/Debug/net48/Phone.exe 8730 </dev/null >/dev/null 2>&1 &
      sleep 2
    fi
    display
    # The desktop's browser (stubs/xdg-open) is looked for on the PATH.
    export PATH="$PWD/stubs:$PATH"
    exec mono AirClient/src/bin/Debug/net48/AirClient.exe "${@:2}"
    ;;
  *) echo "usage: bash build.sh [test|run]"; exit 2 ;;
esac
