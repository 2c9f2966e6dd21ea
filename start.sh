#!/bin/sh
# Starts the messenger under Mono with the stand-in server of stubs/ running on 127.0.0.1 and the
# program's settings pointing at it. Build first with ./build.sh.
cd "$(dirname "$0")"
HTTP_PORT=${HTTP_PORT:-18080}
FTP_PORT=${FTP_PORT:-18021}
cp bin/LandeLia.exe bin/StandInData/update/
mono bin/StandInServer.exe bin/StandInData "$HTTP_PORT" "$FTP_PORT" &
SERVER=$!
trap 'kill $SERVER' EXIT
python3 - "$HTTP_PORT" "$FTP_PORT" <<'PY'
import ctypes, socket, sys, time
http, ftp = sys.argv[1], sys.argv[2]
ini = ctypes.CDLL("bin/libkernel32.so").WritePrivateProfileStringA
for section, key, value, path in [
        ("DB", "UpdatePath", f"http://127.0.0.1:{http}/update/", "bin/Update.ini"),
        ("Server", "ApiUrl", f"http://127.0.0.1:{http}/api", "bin/PharmMessenger.en_"),
        ("Server", "BizServer", f"http://127.0.0.1:{http}/biz", "bin/PharmMessenger.en_"),
        ("Server", "FtpHost", f"ftp://127.0.0.1:{ftp}", "bin/PharmMessenger.en_")]:
    ini(section.encode(), key.encode(), value.encode(), path.encode())
for _ in range(100):
    try:
        socket.create_connection(("127.0.0.1", int(http)), 1).close()
        break
    except OSError:
        time.sleep(0.1)
PY
# LandeLia starts AlneNor by a path with a backslash, from which Mono can't tell its folder:
# LD_LIBRARY_PATH lets it find libkernel32.so all the same.
export PATH="$PWD/stubs/MsiExec:$PATH" MONO_IOMAP=all LD_LIBRARY_PATH="$PWD/bin"
# Korean fonts that measure as Windows' 굴림 and 돋움 do, and Mono's registry in bin/ with the Run key
# that every Windows has, where settings' auto start puts LandeLia.
export FONTCONFIG_FILE="$PWD/stubs/fonts/fonts.conf" MONO_REGISTRY_PATH="$PWD/bin/registry"
mkdir -p "$MONO_REGISTRY_PATH/LocalMachine/software/microsoft/windows/currentversion/run"
mono bin/LandeLia.exe
# After an update LandeLia hands over to AlneNor, which starts LandeLia again: wait for both.
while pgrep -f "bin.(LandeLia|AlneNor)\.exe" >/dev/null; do sleep 1; done
