# Sourced by stubs/start.sh and tests/run.sh: builds the program and the sensor-line stand-in
# (stubs/SensorBus), and points Mono at a config that lets SerialPort open a pseudo-terminal.
root=$(cd "$(dirname "${BASH_SOURCE[0]}")/.." && pwd)
cd "$root"
dotnet build src/WindowsApplication1.vbproj -nologo -v q
dotnet build stubs/SensorBus/SensorBus.vbproj -nologo -v q
# The line is a socat pseudo-terminal pair. Mono 6.8's SerialPort.Open sets DTR and RTS, its
# TIOCMGET gets ENOTTY from a pseudo-terminal, and Mono lets only EINVAL through for those.
# Mapping MonoPosixHelper's set_signal to libc's abs, ahead of Mono's own MonoPosixHelper entry,
# makes that call succeed. Real serial ports need none of it, and the program knows nothing of it.
mkdir -p obj
sed '0,/<dllmap/s//<dllmap dll="MonoPosixHelper" os="!windows"><dllentry dll="libc.so.6" name="set_signal" target="abs"\/><\/dllmap>\n&/' \
    /etc/mono/config > obj/mono-pty.config
export MONO_CONFIG="$root/obj/mono-pty.config"
