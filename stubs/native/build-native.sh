#!/bin/sh
# Builds every stubs/native/*.c into stubs/native/bin/lib<name>.so (ole32.c -> libole32.so, ...).
# Mono maps a DllImport of "<name>.dll" to lib<name>.so on LD_LIBRARY_PATH, so run the program with
# LD_LIBRARY_PATH=<repo>/stubs/native/bin. The libraries may call Mono's embedding API: they are compiled
# with the mono-2 headers and not linked to libmono (the mono executable exports the mono_* symbols).
set -eu
here=$(cd "$(dirname "$0")" && pwd)
cflags=$(pkg-config --cflags mono-2 2>/dev/null || echo "-I/usr/include/mono-2.0 -D_REENTRANT")
mkdir -p "$here/bin"
for src in "$here"/*.c; do
    [ -e "$src" ] || continue
    name=$(basename "$src" .c)
    # shellcheck disable=SC2086
    gcc -shared -fPIC -O2 -Wall $cflags -o "$here/bin/lib$name.so" "$src" -ldl -lpthread
    echo "built $here/bin/lib$name.so"
done
