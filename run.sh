#!/usr/bin/env bash
# ./run.sh test [-class T] builds the program and its tests and runs the tests (or those of T)
# ./run.sh start           builds and starts the program with its hosts
# ./run.sh start --radio RQX-411 [--password P] [--corrupt] [--bad-board]
#                          the same with a radio stand-in on the cable (COM7)
set -eu
here=$(cd "$(dirname "$0")" && pwd)
work="$here/.work"
mkdir -p "$work"

setup() {
  local need=""
  for p in mono-complete xvfb xauth cups printer-driver-cups-pdf poppler-utils xdg-utils mupdf socat pulseaudio libasound2-plugins xdotool openbox; do
    dpkg -s "$p" >/dev/null 2>&1 || need="$need $p"
  done
  if [ -n "$need" ]; then
    apt-get update -qq && DEBIAN_FRONTEND=noninteractive apt-get install -y -qq $need >/dev/null
  fi
  # The print host: CUPS with its PDF printer as the default.
  pgrep -x cupsd >/dev/null || /usr/sbin/cupsd
  for i in $(seq 20); do lpstat -r >/dev/null 2>&1 && break; sleep 0.5; done
  lpstat -p PDF >/dev/null 2>&1 || lpadmin -p PDF -v cups-pdf:/ -m lsb/usr/cups-pdf/CUPS-PDF_opt.ppd -E 2>/dev/null
  lpadmin -d PDF
  # A display: Xvfb when none is set.
  if [ -z "${DISPLAY:-}" ]; then
    export DISPLAY=:77
    pgrep -f "Xvfb :77" >/dev/null || (Xvfb :77 -screen 0 1280x1024x24 >/dev/null 2>&1 &)
    sleep 1
  fi
  # Sound: ALSA plays through PulseAudio into a null sink, at the sound's own pace.
  pulseaudio --check 2>/dev/null || pulseaudio -D --exit-idle-time=-1 -n --load=module-null-sink --load=module-native-protocol-unix 2>/dev/null || true
  printf 'pcm.!default { type pulse }\nctl.!default { type pulse }\n' > "$work/asound.conf"
  export ALSA_CONFIG_PATH="/usr/share/alsa/alsa.conf:$work/asound.conf"
  # The WMI stand-in's list of attached USB devices (stubs/System.Management).
  export RQX_USB_DEVICES="$work/usb-devices.txt"
  touch "$RQX_USB_DEVICES"
  export MONO_IOMAP=all
  # Mono sets a serial port's modem lines with an ioctl a pseudo-terminal refuses; on a pty that
  # step becomes a no-op (isatty), all else as in Mono's own config.
  sed 's|<configuration>|&\n<dllmap dll="MonoPosixHelper" os="!windows"><dllentry dll="libc.so.6" name="set_signal" target="isatty"/></dllmap>|' /etc/mono/config > "$work/mono-config"
  export MONO_CONFIG="$work/mono-config"
}

case "${1:-start}" in
  test)
    shift
    setup
    dotnet build "$here/tests/RQXPCPS.Tests.vbproj" -c Release -v q -nologo
    dotnet build "$here/stubs/RadioStandIn/RadioStandIn.vbproj" -c Release -v q -nologo
    out="$here/tests/bin/Release/net48"
    # The runner sits beside the tests, so Application.StartupPath is the program's folder.
    cp ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net48/* "$out"
    # Into a file, not a pipe: a viewer the tests open keeps the output open.
    (cd "$out" && mono xunit.console.exe RQXPCPS.Tests.dll -noappdomain -parallel none "$@" > "$work/test.log" 2>&1) || true
    cat "$work/test.log"
    total=$(grep -o 'Total: [0-9]*' "$work/test.log" | tail -1 | grep -o '[0-9]*')
    bad=$(grep -o 'Errors: [0-9]*, Failed: [0-9]*' "$work/test.log" | tail -1 | awk '{print $2 + $4}')
    echo "$((total - bad)) passed, $bad failed"
    [ "$bad" = 0 ] && [ "$total" -gt 0 ]
    ;;
  start)
    shift || true
    setup
    dotnet build "$here/stubs/RadioStandIn/RadioStandIn.vbproj" -c Release -v q -nologo
    cd "$work"
    # A window manager on the display (openbox refuses to start where one runs already): Mono's
    # Windows Forms leaves it to one to give the keyboard back to a window when a dialog closes.
    openbox >/dev/null 2>&1 & wm=$!
    trap 'kill $wm 2>/dev/null' EXIT
    if [ "${1:-}" = "--radio" ]; then
      socat pty,raw,echo=0,link=COM7 pty,raw,echo=0,link=radio7 & socat=$!
      sleep 1
      mono "$here/stubs/RadioStandIn/bin/Release/net48/RadioStandIn.exe" radio7 7 "$2" "${@:3}" & radio=$!
      trap 'kill $radio; sleep 1; kill $socat; kill $wm 2>/dev/null' EXIT
    fi
    mono "$here/src/bin/Release/net48/RQXPCPS.exe"
    ;;
esac
