#!/bin/sh
# Stand-in for the game's installation: makes DIR (default /tmp/cod4) with players/profiles/<name>/
# for the profiles Alice and Bob, and sets HKEY_LOCAL_MACHINE\SOFTWARE\Activision\Call of Duty 4\InstallPath
# to DIR/ in the Mono registry under $MONO_REGISTRY_PATH, which must be set (never the machine's own).
# Usage: MONO_REGISTRY_PATH=/tmp/cod4-registry sh stubs/cod4-install.sh [DIR]
set -e
: "${MONO_REGISTRY_PATH:?set MONO_REGISTRY_PATH to the stand-in registry folder}"
dir=$(mkdir -p "${1:-/tmp/cod4}" && cd "${1:-/tmp/cod4}" && pwd)
for name in Alice Bob; do
  mkdir -p "$dir/players/profiles/$name"
  echo "seta name \"$name\"" > "$dir/players/profiles/$name/config_mp.cfg"
  echo "$name's stats" > "$dir/players/profiles/$name/mpdata"
done
key="$MONO_REGISTRY_PATH/LocalMachine/software/activision/call of duty 4"
mkdir -p "$key"
printf '<values>\n<value name="InstallPath" type="string">%s/</value>\n</values>\n' "$dir" > "$key/values.xml"
echo "$dir/"
