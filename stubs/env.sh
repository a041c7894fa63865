# Environment for running LANRADOR under Mono on a machine without Windows (sourced by the README
# start command, .ci/run and test runs): makes run/ at the repo root, builds run/mono.config and
# exports MONO_CONFIG and MONO_IOMAP=all.
# run/mono.config is the machine's own /etc/mono/config with one added map for MonoPosixHelper:
# Mono's SerialPort.Open sets DTR/RTS through set_signal, which a pty refuses ("Inappropriate ioctl
# for device"), so set_signal goes to libc's abs (a harmless call that returns at once) and the
# other serial entry points are named explicitly in the machine's libMonoPosixHelper.so.

LANRADOR_ROOT="$(cd "$(dirname "${BASH_SOURCE[0]}")/.." && pwd)"
mkdir -p "$LANRADOR_ROOT/run"

lanrador_posixhelper="$(ls /usr/lib/libMonoPosixHelper.so /usr/lib/*/libMonoPosixHelper.so /usr/local/lib/libMonoPosixHelper.so 2>/dev/null | head -n 1)"
awk -v lib="$lanrador_posixhelper" '
	{ print }
	/<configuration>/ {
		print "\t<dllmap dll=\"MonoPosixHelper\" os=\"!windows\">"
		print "\t\t<dllentry dll=\"libc.so.6\" name=\"set_signal\" target=\"abs\"/>"
		n = split("open_serial close_serial read_serial write_serial set_attributes get_bytes_in_buffer discard_buffer get_signals breakprop poll_serial is_baud_rate_legal setup_baud_rate", f, " ")
		for (i = 1; i <= n; i++)
			print "\t\t<dllentry dll=\"" lib "\" name=\"" f[i] "\" target=\"" f[i] "\"/>"
		print "\t</dllmap>"
	}
' /etc/mono/config > "$LANRADOR_ROOT/run/mono.config"
unset lanrador_posixhelper

export MONO_CONFIG="$LANRADOR_ROOT/run/mono.config"
export MONO_IOMAP=all
