#!/bin/sh
# Installs the stand-in of Trigold's Prospector (pxi.exe, see Pxi.vb) on this machine as Prospector's
# installer would, for crmLinks' mortgage sourcing: the registry's HKLM\SOFTWARE\Trigold\Prospector
# ProgramFilesPath names the folder of pxi.exe (this stand-in's build folder) and ProgramDataPath its data
# folder, which holds the quotes folder of the integration ID "thekey" (setting TrigoldIntegration's default).
# Mono keeps HKLM in its own files (/etc/mono/registry, or $MONO_REGISTRY_PATH when set).
#   stubs/Trigold/install.sh [data folder]        (default ~/Trigold; build the solution first)
set -eu
prog=$(cd "$(dirname "$0")" && pwd)/bin/Debug
data=${1:-$HOME/Trigold}
[ -f "$prog/pxi.exe" ] || { echo "build the solution first: $prog/pxi.exe is missing" >&2; exit 1; }
mkdir -p "$data/thekey"
data=$(cd "$data" && pwd)
csharp -e "var k = Microsoft.Win32.Registry.LocalMachine.CreateSubKey(@\"SOFTWARE\\Trigold\\Prospector\"); k.SetValue(\"ProgramDataPath\", @\"$data\"); k.SetValue(\"ProgramFilesPath\", @\"$prog\"); k.Close();"
echo "Trigold stand-in installed: program $prog, data $data"
