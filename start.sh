#!/bin/bash
# Starts FENMERIA against the radio stand-in: builds what is missing (the program, the radio
# stand-in, the pty library, the sound device), starts CUPS with a default PDF printer if it is not
# running, plugs the radio in on a pseudo-terminal that the program opens as COM3 (with its line in
# the device list), runs the program from the run folder (under xvfb-run when there is no display)
# with this script's arguments (e.g. -ar), and unplugs the radio when the program ends.
# The radio's state stays in the run folder: radio-memory.bin, radio-messages/, radio-flash.bin,
# radio.log. Environment (all optional):
#   RADIO_MODEL=vhf|uhf|HH   model byte (default vhf: &H80)
#   RADIO_FAMILY=56|32       firmware family 56.5 (default) or 32.5
#   RADIO_CORRUPT=1          the radio starts with corrupt firmware (boot loader only)
#   RADIO_OPTIONS="..."      more options for the stand-in (see stubs/radio/Radio.vb)
#   RUN_DIR=path             the run folder (default ./run)
set -e
root=$(cd "$(dirname "$0")" && pwd)
run=$(mkdir -p "${RUN_DIR:-$root/run}" && cd "${RUN_DIR:-$root/run}" && pwd)
com=3
exe=$root/src/bin/Debug/net48/FENMERIA.exe
radio=$root/stubs/radio/bin/Debug/net48/radio.exe
ptyline=$root/stubs/ptyline/ptyline.so
sound=$root/stubs/sound/asound.conf.so
line="USB\\VID_0425&PID_041C\\0001	USB Serial Port (COM$com)"

# True when $1 is missing or older than a source file under the other arguments.
stale() {
    [ ! -e "$1" ] || [ -n "$(find "${@:2}" \( -name bin -o -name obj \) -prune -o -type f -newer "$1" -print -quit)" ]
}
stale "$exe" "$root/src" "$root/stubs/System.Management" && dotnet build "$root/src" -nologo -v q
stale "$radio" "$root/stubs/radio" && dotnet build "$root/stubs/radio" -nologo -v q
stale "$ptyline" "$root/stubs/ptyline/ptyline.c" && gcc -shared -fPIC -o "$ptyline" "$root/stubs/ptyline/ptyline.c" -ldl
stale "$sound" "$root/stubs/sound/sound.c" && gcc -shared -fPIC -DPIC -o "$sound" "$root/stubs/sound/sound.c" -lasound

# The program reads the default printer's page settings when it starts: a PDF printer serves.
if ! pgrep -x cupsd > /dev/null; then
    cupsd
    for i in $(seq 20); do lpstat -r > /dev/null 2>&1 && break; sleep 0.5; done
fi
lpstat -p PDF > /dev/null 2>&1 || lpadmin -p PDF -E -v cups-pdf:/ -m lsb/usr/cups-pdf/CUPS-PDF_opt.ppd
lpadmin -d PDF

cd "$run"
devices=$run/devices.txt
touch "$devices"
options="--memory=$run/radio-memory.bin --messages=$run/radio-messages --flash=$run/radio-flash.bin"
options+=" --devices=$devices --com=$com --sound=$run/sound-output.raw --log=$run/radio.log"
[ -n "$RADIO_MODEL" ] && options+=" --model=$RADIO_MODEL"
[ -n "$RADIO_FAMILY" ] && options+=" --family=$RADIO_FAMILY"
[ -n "$RADIO_CORRUPT" ] && options+=" --corrupt"
[ -n "$RADIO_OPTIONS" ] && options+=" $RADIO_OPTIONS"

rm -f "COM$com"
socat pty,link="$run/COM$com",raw,echo=0 EXEC:"mono $radio $options" &
socat_pid=$!
unplug() {
    grep -vxF "$line" "$devices" > "$devices.new" || true
    mv "$devices.new" "$devices"
    kill "$socat_pid" 2> /dev/null || true
    wait "$socat_pid" 2> /dev/null || true
}
trap unplug EXIT
for i in $(seq 50); do [ -e "COM$com" ] && break; sleep 0.1; done
grep -qxF "$line" "$devices" || printf '%s\n' "$line" >> "$devices"

program=(env LD_PRELOAD="$ptyline" MONO_IOMAP=all ALSA_CONFIG_PATH="$root/stubs/sound/asound.conf"
         SOUND_OUTPUT_FILE="$run/sound-output.raw" WMI_DEVICE_LIST="$devices" mono "$exe" "$@")
if [ -z "$DISPLAY" ]; then
    xvfb-run -a -s "-screen 0 1280x1024x24" "${program[@]}"
else
    "${program[@]}"
fi
