#!/usr/bin/env bash
# The start command: builds, then runs the program on the stand-ins of stubs/: the update server
# (python3's http.server on stubs/www, port $PORT), the tester program and the browser (started.sh,
# which appends what was started to $STUB_LOG). Stops the server when the window closes.
set -e
cd "$(dirname "$0")/.."
stubs=$PWD/stubs exe=src/bin/Debug/net48/WindowsApplication5.exe url=http://127.0.0.1:${PORT:=8753}
export STUB_LOG=${STUB_LOG:-/tmp/stub.log} PATH=$(mktemp -d):$PATH
dotnet build src -nologo -v q >/dev/null
sed -i -e "s|\"UpdateUrl\" value=\"[^\"]*\"|\"UpdateUrl\" value=\"$url/version.html\"|" \
  -e "s|\"VersionUrl\" value=\"[^\"]*\"|\"VersionUrl\" value=\"$url/raw/version\"|" \
  -e "s|\"TesterPath\" value=\"[^\"]*\"|\"TesterPath\" value=\"$stubs/started.sh\"|" $exe.config
browser=${PATH%%:*}/https:/downloads.example
mkdir -p $browser && ln -s "$stubs/started.sh" $browser/alureon-update
python3 -m http.server $PORT --bind 127.0.0.1 --directory stubs/www >/dev/null 2>&1 &
trap "kill $!; rm -r ${PATH%%:*}" EXIT
mono $exe
