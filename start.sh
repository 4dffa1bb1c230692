#!/bin/bash
# Starts the program as a Windows install would leave it: the stand-in client registered, the
# program's parent registry key present and the Windows environment variables set. Arguments are
# passed on, so the command-line switches work through it too.
here=$(cd "$(dirname "$0")" && pwd)
app="$here/src/bin/Debug/net48"
export temp="${temp:-/tmp/cql}" computername="${computername:-$(hostname)}" username="${username:-$(id -un)}"
export MONO_IOMAP=all MONO_EVENTLOG_TYPE="local:$temp/eventlog"
mkdir -p "$temp/eventlog" "$HOME/.mono/registry/CurrentUser/software/citrix"
key=/etc/mono/registry/ClassesRoot/winframeica/shell/open/command
mkdir -p "$key"
printf '<values>\n<value name=""\ntype="string">&quot;%s&quot; &quot;%%1&quot;</value>\n</values>\n' \
    "$here/stubs/ica-client" > "$key/values.xml"
cd "$app" && exec stdbuf -oL mono CitrixQuickLaunch.exe "$@"
