#!/bin/bash
# Builds the program and its tests, runs every test under Mono and Xvfb, and ends with "N passed, N failed".
set -e
cd "$(dirname "$0")/.."
# The comparison asks <tld>.whois-servers.net for domain ages: those names lead to the stand-in.
grep -q "com.whois-servers.net" /etc/hosts || echo "127.0.0.1 com.whois-servers.net net.whois-servers.net jp.whois-servers.net" >> /etc/hosts
dotnet build tests/RankTracker.Tests/RankTracker.Tests.vbproj -nologo -v q
out=tests/RankTracker.Tests/bin/Debug/net48
set +e
(cd "$out" && MONO_IOMAP=all LANG=C.UTF-8 MONO_BROWSER_ENGINE=webkit xvfb-run -a -s "-screen 0 1280x1024x24" \
  mono nunit3-console.exe RankTracker.Tests.dll --inprocess --result=TestResult.xml --noheader "$@")
code=$?
set -e
python3 - "$out/TestResult.xml" <<'PY'
import sys, xml.etree.ElementTree as ET
r = ET.parse(sys.argv[1]).getroot()
print(f"{r.get('passed')} passed, {r.get('failed')} failed")
PY
exit $code
