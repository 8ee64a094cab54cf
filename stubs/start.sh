#!/bin/bash
# The README's start command: builds TaskDoctor and starts it here with its stand-ins: the sample
# task store (copied to /tmp/taskdoctor/Tasks) and its files, the local groups, the VirusTotal
# stand-in on 127.0.0.1:$VT_PORT (key $VT_KEY) and the update file stubs/version.txt, under Xvfb
# when there is no display. Mono's settings and trust store for it are kept in /tmp/taskdoctor.
set -e
repo=$(cd "$(dirname "$0")/.." && pwd)
data=/tmp/taskdoctor
port=${VT_PORT:-8787}
bin=$repo/src/bin/Debug/net48
vt=$repo/stubs/VirusTotal/bin/Debug/net48/VirusTotal.Stub.exe
dotnet build -v q "$repo/src/TaskDoctor.vbproj"
dotnet build -v q "$repo/stubs/VirusTotal/VirusTotal.Stub.vbproj"
export XDG_CONFIG_HOME=$data/config XDG_DATA_HOME=$data/share TASKDOCTOR_TASKS=$data/Tasks TASKDOCTOR_GROUPS=$repo/stubs/sample/groups.txt MONO_IOMAP=all
mkdir -p "$data"
[ -d "$data/Tasks" ] || cp -r "$repo/stubs/sample/Tasks" "$data/"
[ -f "$data/files/eicar.exe" ] || { bash "$repo/stubs/make-files.sh" "$data/files" "$vt" && certmgr -add -c Trust "$data/files/root.cer" >/dev/null; }
sed -i -e "s#<value>[^<]*/vtapi/v2/</value>#<value>http://127.0.0.1:$port/vtapi/v2/</value>#" \
       -e "s#<value>[^<]*version.txt</value>#<value>file://$repo/stubs/version.txt</value>#" "$bin/TaskDoctor.exe.config"
mono "$vt" "$port" "${VT_KEY:-taskdoctor-demo}" & pids=$!
if [ -z "$DISPLAY" ]; then Xvfb :99 -screen 0 1280x1024x24 & pids="$pids $!"; export DISPLAY=:99; fi
trap 'kill $pids' EXIT
cd "$bin" && mono TaskDoctor.exe
