#!/usr/bin/env bash
# ./run.sh test     builds both programs, the kernel32 stand-in, the stub update server and the tests
#                   into bin/, sets up the PDF printer, and runs the tests under Xvfb.
# ./run.sh editor [FILE]  starts the editor, opening FILE when given; ./run.sh updater starts the
#                   updater alone. Both run from bin/ (built by "test") on $DISPLAY, or under Xvfb when
#                   it is unset, with MONO_IOMAP=all, LD_LIBRARY_PATH, the PDF printer, and http_proxy
#                   pointing at the stub update server on port 8080, which serves stubs/update-server/site
#                   (started here when it is not running).
set -e
cd "$(dirname "$0")"
printer() {
    [ -x /usr/sbin/cupsd ] && [ -e /usr/lib/cups/backend/cups-pdf ] ||
        { apt-get update -qq && DEBIAN_FRONTEND=noninteractive apt-get install -y -qq cups printer-driver-cups-pdf; }
    pgrep -x cupsd >/dev/null || { /usr/sbin/cupsd; sleep 2; }
    lpstat -p PDF >/dev/null 2>&1 || lpadmin -p PDF -v cups-pdf:/ -E -m lsb/usr/cups-pdf/CUPS-PDF_opt.ppd
    lpadmin -d PDF
}
# The programs start each other by paths with a backslash, from which Mono cannot tell their folder
# when it looks for libkernel32.so; LD_LIBRARY_PATH names that folder.
export MONO_IOMAP=all LD_LIBRARY_PATH="$PWD/bin"
case "$1" in
test)
    dotnet build tests/Tests.vbproj -nologo -v q
    gcc -shared -fPIC -O2 -o bin/libkernel32.so stubs/kernel32/kernel32.c
    printer
    # -noreset: a program that a test starts as another one ends must not meet the X server resetting.
    HOME=$(mktemp -d) timeout 1800 xvfb-run -a -s "-noreset -screen 0 1280x1024x24" mono bin/Tests.exe ;;
editor|updater)
    printer
    (echo > /dev/tcp/127.0.0.1/8080) 2>/dev/null ||
        { mono bin/update-server.exe 8080 stubs/update-server/site & sleep 1; }
    export http_proxy=http://127.0.0.1:8080
    exe=bin/updater.exe; [ "$1" = editor ] && exe="bin/HTML Easy Edit.exe"
    shift
    [ $# -gt 0 ] && set -- "$(cd "$OLDPWD" && realpath -m -- "$1")"
    if [ -n "$DISPLAY" ]; then mono "$exe" "$@"; else xvfb-run -a -s "-screen 0 1280x1024x24" mono "$exe" "$@"; fi ;;
*)
    sed -n '2,8p' "$0"; exit 2 ;;
esac
