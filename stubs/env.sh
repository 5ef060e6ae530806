# Sourced by stubs/start and tests/run: readies the stand-ins for the AccuWallpaper.exe in folder
# $1, with the weather read from file $2, and stops the weather and activation server on exit.
stubs=$(cd "$(dirname "${BASH_SOURCE[0]}")" && pwd)
port=${AW_STUB_PORT:-8123}

# Windows' desktop: user32 beside the exe, and the Desktop key with Windows' default values
gcc -shared -fPIC -o "$1/libuser32.so" "$stubs/user32.c"
desktop="$HOME/.mono/registry/CurrentUser/control panel/desktop"
if [ ! -f "$desktop/values.xml" ]; then
    mkdir -p "$desktop"
    cat > "$desktop/values.xml" <<'XML'
<values>
<value name="Wallpaper" type="string">C:\Windows\Web\Wallpaper\Windows\img0.jpg</value>
<value name="TileWallpaper" type="string">0</value>
<value name="WallpaperStyle" type="string">10</value>
</values>
XML
fi

# The weather feed and the activation server, which the program reaches through http_proxy
python3 "$stubs/server.py" "$port" "$2" "$stubs/../src/list.xml" &
stub_server=$!
trap 'kill $stub_server' EXIT
for try in $(seq 50); do (echo > "/dev/tcp/127.0.0.1/$port") 2>/dev/null && break; sleep 0.1; done
export http_proxy=http://127.0.0.1:$port MONO_IOMAP=all
