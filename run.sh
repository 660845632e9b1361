#!/bin/bash
# Builds everything, installs the two plug-ins where the program looks for them, starts the
# licence server stand-in on this machine, then runs the tests (./run.sh test) or the program
# (./run.sh start, or ./run.sh start silent). The stand-in is stopped when this script ends.
set -e
cd "$(dirname "$0")"
export MONO_IOMAP=all
dotnet build OrganizeNow2005.sln -c Release
# Licensing.vb looks in "\TalleZa Shared" under CommonProgramFiles, which is "" under Mono.
mkdir -p "/TalleZa Shared"
cp stubs/CCSR/bin/Release/net48/CCSR.dll 001_BELVOVIO/src/bin/Release/net48/BELVOVIO.dll "/TalleZa Shared/"
mono stubs/DLS/bin/Release/net48/DLS.exe &
trap "kill $!" EXIT
for i in $(seq 100); do (exec 3<>/dev/tcp/localhost/5180) 2>/dev/null && break; sleep 0.2; done
case "$1" in
  test) xvfb-run -a dotnet test tests/OrganizeNow2005.Tests -c Release --no-build ;;
  start) shift; mono 002_OrganizeNow2005/src/bin/Release/net48/OrganizeNow2005.exe "$@" ;;
  *) echo "usage: $0 test | start [silent]"; exit 2 ;;
esac
