#!/bin/bash
# Installs what the build and the tests need (as root, Debian), builds, and runs the xunit tests
# under Mono on an Xvfb display.
set -euo pipefail
cd "$(dirname "$0")/.."
need=""
command -v mono >/dev/null && [ -e /usr/lib/mono/4.5/Facades/netstandard.dll ] || need="$need mono-complete"
command -v xvfb-run >/dev/null || need="$need xvfb xauth"
fc-list 2>/dev/null | grep -qi ipagothic || need="$need fonts-ipafont-gothic"
if [ -n "$need" ]; then
  apt-get update -qq
  DEBIAN_FRONTEND=noninteractive apt-get install -y -qq $need >/dev/null
fi
dotnet build tests/Tests.vbproj -nologo -v q
out=tests/bin/Debug
runner=$(ls -d ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net48)
# The runner is copied beside the tests, so that Application.StartupPath (the runner's folder
# under Mono) is the folder that holds INI/.
cp -u "$runner"/* "$out"/
cd "$out"
set +e
MONO_IOMAP=all xvfb-run -a -s "-screen 0 1280x1024x24" mono xunit.console.exe FrmSYOHN_Out.Tests.dll -noshadow -noappdomain -parallel none | tee xunit.log
rc=${PIPESTATUS[0]}
# The plain closing line: N passed, N failed
sed -n 's/.*Total: \([0-9]*\), Errors: \([0-9]*\), Failed: \([0-9]*\), Skipped: \([0-9]*\).*/echo "xunit: $((\1 - \2 - \3 - \4)) passed, $((\2 + \3)) failed, \4 skipped"/p' xunit.log | bash
exit $rc
