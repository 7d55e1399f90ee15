#!/usr/bin/env bash
# Builds the Windows API stand-in (libsyvebexwin.so and SyvebexStubs.dll in stubs/bin) and
# registers it with Mono in ~/.mono/config, mapping kernel32.dll and user32.dll to it.
set -euo pipefail
here=$(cd "$(dirname "$0")" && pwd)
dotnet build "$here/SyvebexStubs.vbproj" -nologo -v q
# No -lmono-2.0: the library uses the runtime of the mono process that loads it.
gcc -shared -fPIC -O2 -o "$here/bin/libsyvebexwin.so" "$here/winapi.c" $(pkg-config --cflags mono-2)
mkdir -p ~/.mono
config=~/.mono/config
[ -f "$config" ] || echo '<configuration>' > "$config"
grep -v -i -e 'kernel32.dll' -e 'user32.dll' -e '</configuration>' "$config" > "$config.new" || true
cat >> "$config.new" <<XML
  <dllmap dll="i:kernel32.dll" target="$here/bin/libsyvebexwin.so"/>
  <dllmap dll="i:user32.dll" target="$here/bin/libsyvebexwin.so"/>
</configuration>
XML
mv "$config.new" "$config"
