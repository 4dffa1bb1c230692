#!/bin/bash
# Starts the program as a Windows install would leave it: the stand-in client registered, the
# program's parent registry key present and the Windows environment variables set, with the XML
# service stand-in listening on localhost at $XML_PORT (8080) until the program ends. Arguments
# are passed on, so the command-line switches work through it too.
here=$(cd "$(dirname "$0")" && pwd)
app="$here/src/bin/Debug/net48" service="$here/stubs/XmlService/bin/Debug/net48"
[ -f "$app/CitrixQuickLaunch.exe" ] || dotnet build "$here/src" -v q -nologo >&2
[ -f "$service/XmlService.exe" ] || dotnet build "$here/stubs/XmlService" -v q -nologo >&2
export temp="${temp:-/tmp/cql}" computername="${computername:-$(hostname)}" username="${username:-$(id -un)}"
export MONO_IOMAP=all MONO_EVENTLOG_TYPE="local:$temp/eventlog"
mkdir -p "$temp/eventlog" "$HOME/.mono/registry/CurrentUser/software/citrix"
key=/etc/mono/registry/ClassesRoot/winframeica/shell/open/command
mkdir -p "$key"
printf '<values>\n<value name=""\ntype="string">&quot;%s&quot; &quot;%%1&quot;</value>\n</values>\n' \
    "$here/stubs/ica-client" > "$key/values.xml"
mono "$service/XmlService.exe" "${XML_PORT:-8080}" &
trap 'kill $!' EXIT
sleep 1
cd "$app" && stdbuf -oL mono CitrixQuickLaunch.exe "$@"
