#!/bin/sh
# Installs what the phone's installer left: the default profiles and, from the phone stand-in
# (stubs/phone), its registry keys and tone folders. Keys that are already there are kept.
set -e
here=$(cd "$(dirname "$0")" && pwd)
mkdir -p "$HOME/.mono/registry/CurrentUser"
cp -rn "$here/src/registry/CurrentUser/." "$here/stubs/phone/registry/CurrentUser/." "$HOME/.mono/registry/CurrentUser/"
ln -sfn "$here/stubs/phone/Windows" /Windows
ln -sfn "$here/stubs/phone/My documents" "/My documents"
