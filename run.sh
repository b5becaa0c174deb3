#!/usr/bin/env bash
# DreamNote and its updater under Mono: install, build, test and start (see README.md).
#   bash run.sh test               install what is missing, build everything, run all tests
#   bash run.sh start [note ...]   start DreamNote as a user runs it, with the stand-ins of stubs/
#   bash run.sh updater            start the updater with the updater.ini in the Personal folder
set -euo pipefail
cd "$(dirname "$0")"
top=$(pwd)
out=$top/out
export MONO_IOMAP=all MONO_BROWSER_ENGINE=webkit
runner=${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe

install() {
    local need=""
    for p in mono-complete xvfb libgdiplus fonts-nanum xdg-utils xdotool imagemagick openssl ca-certificates curl gcc python3; do
        dpkg -s "$p" >/dev/null 2>&1 || need="$need $p"
    done
    if [ -n "$need" ]; then
        apt-get update
        DEBIAN_FRONTEND=noninteractive apt-get install -y $need
    fi
}

build() {
    mkdir -p "$out"
    dotnet build DreamNote/src/DreamNote.vbproj -o "$out" -nologo -v q
    dotnet build updater/src/updater.csproj -o "$out" -nologo -v q
    gcc -shared -fPIC -o "$out/libuser32.so" stubs/user32/user32.c
    mcs -target:library -out:"$out/mono-webkit.dll" -r:/usr/lib/mono/4.5/Mono.WebBrowser.dll \
        -r:System.Windows.Forms.dll stubs/mono-webkit/WebBrowser.cs
}

# the service stand-in: hosts, certificate, server on ports 80 and 40000
service() {
    bash stubs/service/setup.sh
}

# one test method; now and then Mono hangs unloading the tests' AppDomain after they finished, so
# a runner still there 30 s after "Finished:" is stopped, and the run is judged by what it reported
run_one() {
    timeout 300 mono "$dir/xunit.console.exe" "$1" -method "$2" -noshadow -parallel none -verbose > "$3" 2>&1 &
    local pid=$! n=0
    while kill -0 $pid 2>/dev/null; do
        grep -q "^  Finished:" "$3" && n=$((n + 1))
        [ $n -lt 150 ] || kill $pid 2>/dev/null || true
        sleep 0.2
    done
    wait $pid || true
    grep -q "\[FINISHED\]" "$3" && ! grep -qE "\[FAIL\]|Errors: [1-9]" "$3"
}

# until the X server answers (at most 30 s)
wait_display() {
    for _ in $(seq 60); do xdotool getdisplaygeometry >/dev/null 2>&1 && return 0; sleep 0.5; done
}

# every test method alone in its own runner process: the program keeps its state in modules and
# default form instances
run_tests() {
    local passed=0 failed=0 dir name dll
    for proj in DreamNote/tests/DreamNote.Tests.vbproj updater/tests/updater.Tests.csproj; do
        dir=$out/tests/$(basename "$proj" | sed 's/\.[a-z]*proj$//')
        dotnet build "$proj" -o "$dir" -nologo -v q
        # the runner beside the tests too: the program reads template/ beside the running exe
        cp "$out/libuser32.so" "$out/mono-webkit.dll" "$(dirname "$runner")"/* "$dir/"
        for name in $(python3 - "$(dirname "$proj")" <<'PY'
import re, sys, pathlib
for f in sorted(pathlib.Path(sys.argv[1]).glob("*.[cv][sb]")):
    text = f.read_text(encoding="utf-8")
    ns = re.search(r"^\s*namespace\s+([\w.]+)", text, re.M | re.I)
    ns = ns.group(1) if ns else "DreamNote.Tests"
    cls, fact = None, False
    for line in text.splitlines():
        m = re.match(r"\s*public\s+(?:partial\s+)?class\s+(\w+)", line, re.I)
        if m: cls = m.group(1)
        if re.search(r"[<\[](Fact|Theory)\b", line): fact = True
        m = re.match(r"\s*(?:<(?:Fact|Theory)[^>]*>)?\s*public\s+(?:async\s+)?(?:sub|void|task)\s+(\w+)", line, re.I)
        if m:
            if cls and fact: print(f"{ns}.{cls}.{m.group(1)}")
            fact = False
PY
        ); do
            dll=$dir/$(basename "$proj" | sed 's/proj$/dll/; s/\.[a-z]*dll$/.dll/')
            # a runner that found no display (the X server was not answering yet) runs once more
            if run_one "$dll" "$name" "$dir/last.log" || { grep -q "Could not open display" "$dir/last.log" &&
                wait_display && run_one "$dll" "$name" "$dir/last.log"; }; then
                passed=$((passed + 1)); echo "PASS $name"
            else
                failed=$((failed + 1)); echo "FAIL $name"; cat "$dir/last.log"
            fi
        done
    done
    echo "$passed passed, $failed failed"
    [ "$failed" -eq 0 ]
}

case "${1:-}" in
    test)
        install
        build
        service
        xvfb-run -a -s "-screen 0 1280x1024x24 -noreset" bash "$0" _tests
        ;;
    _tests)
        wait_display || true
        run_tests
        ;;
    start)
        shift
        install
        build
        service
        if [ -n "${DISPLAY:-}" ]; then mono "$out/DreamNote.exe" "$@"
        else xvfb-run -a -s "-screen 0 1280x1024x24" mono "$out/DreamNote.exe" "$@"; fi
        ;;
    updater)
        install
        build
        if [ -n "${DISPLAY:-}" ]; then mono "$out/updater.exe"
        else xvfb-run -a -s "-screen 0 1280x1024x24" mono "$out/updater.exe"; fi
        ;;
    *)
        sed -n '2,5p' "$0"
        exit 2
        ;;
esac
