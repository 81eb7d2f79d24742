#!/bin/sh
# Stand-in for the tester program (Test1.exe) and for the browser: appends the name it was
# started as to $STUB_LOG. Linked as <dir>/https:/host/path, that name gives the address opened.
echo "$0" | sed 's|.*/https:/*|https://|' >> "${STUB_LOG:-/tmp/stub.log}"
