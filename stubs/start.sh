# Starts the stand-ins the program needs here; source it from the repo root: `. stubs/start.sh`
# (the README's start and .ci/run do; safe under set -eu). Idempotent: what is already built or running is kept.
# - Ezttnt.dll (label printer): builds stubs/Ezttnt/libEzttnt.so; LD_LIBRARY_PATH lets Mono find it.
# - COM2 (scanner): builds stubs/COM2/libcom2.so and keeps a socat pty pair: COM2_PORT is the end
#   the program opens as "COM2", COM2_SCANNER the end that takes what the scanner reads. Run the
#   program and its tests with LD_PRELOAD=$COM2_PRELOAD.
# - Printer for the print dialogs: cupsd with a queue Etiquetas (to /dev/null), the default.
# - Report engine (CrystalDecisions): prints into ETIQUETADO_PRINT_DIR.

_stubs=$(cd "$(dirname "${BASH_SOURCE[0]}")" && pwd)
export ETIQUETADO_RUN=${ETIQUETADO_RUN:-/tmp/etiquetado}
export ETIQUETADO_PRINT_DIR=${ETIQUETADO_PRINT_DIR:-$ETIQUETADO_RUN/prints}
export EZTTNT_OUTPUT=${EZTTNT_OUTPUT:-$ETIQUETADO_RUN/ezttnt.txt}
export COM2_PORT=$ETIQUETADO_RUN/COM2
export COM2_SCANNER=$ETIQUETADO_RUN/scanner
export COM2_PRELOAD=$_stubs/COM2/libcom2.so
export MONO_IOMAP=all
case ":${LD_LIBRARY_PATH:-}:" in
  *":$_stubs/Ezttnt:"*) ;;
  *) export LD_LIBRARY_PATH=$_stubs/Ezttnt${LD_LIBRARY_PATH:+:$LD_LIBRARY_PATH} ;;
esac
mkdir -p "$ETIQUETADO_RUN" "$ETIQUETADO_PRINT_DIR"

# Native libraries, rebuilt when their source is newer.
[ "$_stubs/Ezttnt/libEzttnt.so" -nt "$_stubs/Ezttnt/ezttnt.c" ] ||
  gcc -shared -fPIC -O2 -o "$_stubs/Ezttnt/libEzttnt.so" "$_stubs/Ezttnt/ezttnt.c"
[ "$COM2_PRELOAD" -nt "$_stubs/COM2/com2.c" ] ||
  gcc -shared -fPIC -O2 -o "$COM2_PRELOAD" "$_stubs/COM2/com2.c" -ldl

# Scanner pty pair, unless the socat started before is still running.
_pid=$(cat "$ETIQUETADO_RUN/socat.pid" 2>/dev/null || true)
if [ -z "$_pid" ] || ! ps -o stat= -p "$_pid" 2>/dev/null | grep -qv Z || [ ! -e "$COM2_PORT" ]; then
  rm -f "$COM2_PORT" "$COM2_SCANNER"
  (socat pty,raw,echo=0,link="$COM2_PORT" pty,raw,echo=0,link="$COM2_SCANNER" \
     </dev/null >/dev/null 2>&1 & echo $! >"$ETIQUETADO_RUN/socat.pid")
  for _i in 1 2 3 4 5 6 7 8 9 10; do
    [ -e "$COM2_PORT" ] && [ -e "$COM2_SCANNER" ] && break
    sleep 0.2
  done
fi

# CUPS queue Etiquetas as the default printer. file: device URIs need FileDevice Yes.
grep -q '^FileDevice Yes' /etc/cups/cups-files.conf || echo 'FileDevice Yes' >>/etc/cups/cups-files.conf
if ! lpstat -r 2>/dev/null | grep -q 'is running'; then
  cupsd </dev/null >/dev/null 2>&1
  for _i in 1 2 3 4 5 6 7 8 9 10; do
    lpstat -r 2>/dev/null | grep -q 'is running' && break
    sleep 0.2
  done
fi
lpstat -p Etiquetas >/dev/null 2>&1 ||
  lpadmin -p Etiquetas -E -v file:/dev/null -m drv:///sample.drv/generic.ppd
lpstat -d 2>/dev/null | grep -q ': Etiquetas$' || lpadmin -d Etiquetas

unset _stubs _pid _i
