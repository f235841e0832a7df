# Sourced by start.sh and run-tests.sh: Mono's settings for running the program on this machine.
# MONO_IOMAP lets the program's backslash paths work for file I/O; MONO_CONFIG is Mono's own
# configuration with the Windows shell stand-in (WindowsShell.dllmap) added.
stubs_dir=$(cd "$(dirname "${BASH_SOURCE[0]}")" && pwd)
export MONO_IOMAP=all
export MONO_CONFIG="${TMPDIR:-/tmp}/selrivel-mono-config"
{ sed '/<\/configuration>/d' /etc/mono/config; grep -v 'configuration>' "$stubs_dir/WindowsShell.dllmap"; echo '</configuration>'; } > "$MONO_CONFIG"
gcc -shared -fPIC -o "${TMPDIR:-/tmp}/libselrivel-fontfix.so" "$stubs_dir/fontconfig-fix.c" "$stubs_dir/gdiplus-paths.c" -ldl
export LD_PRELOAD="${TMPDIR:-/tmp}/libselrivel-fontfix.so"
# Without a sound card, Mono's SoundPlayer spins forever; ALSA's null output stands in for one.
[ -d /dev/snd ] || export ALSA_CONFIG_PATH="/usr/share/alsa/alsa.conf:$stubs_dir/asound-null.conf"
