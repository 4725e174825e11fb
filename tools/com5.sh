# Stand-in for the label printer on serial port COM5 (barcode labels of frmClientiAccettazioni and
# frmTabMagazzinoProvenienza). Sourced with the program's working folder: Mono's SerialPort opens
# the port name as a path, so socat makes a pty linked there as "COM5" and appends what the
# program sends (EPL text) to COM5.txt beside it. A pty has no modem lines, so the Mono config in
# MONO_CONFIG maps Mono's DTR/RTS call (set_signal) to isatty: it succeeds on a terminal.
COM5_DIR="$1"
rm -f "$COM5_DIR/COM5"
socat -u PTY,link="$COM5_DIR/COM5",raw,echo=0,ignoreeof OPEN:"$COM5_DIR/COM5.txt",creat,append >/dev/null 2>&1 &
COM5_PID=$!
sed 's#</configuration>#<dllmap dll="MonoPosixHelper"><dllentry dll="libMonoPosixHelper.so" name="set_signal" target="isatty"/></dllmap>\n</configuration>#' \
  /etc/mono/config >"$COM5_DIR/mono-com5.config"
export MONO_CONFIG="$COM5_DIR/mono-com5.config"
for i in $(seq 1 20); do [ -e "$COM5_DIR/COM5" ] && break; sleep 0.1; done
