#!/usr/bin/env bash
# Stand-in for the Windows machine that WordTalk runs on; not part of the program.
# Lays out FOLDER (default: machine/ beside stubs/) as that machine: the built program and
# the template in c:/Program Files/WordTalk, Word's Startup folder under AppData, and AppData
# recorded as the current user's registry value where Mono keeps HKEY_CURRENT_USER. Then
# starts WordTalk.exe there under Mono, with MONO_IOMAP=all for its Windows paths.
set -e
here=$(cd "$(dirname "$0")" && pwd)
machine=${1:-$here/../machine}
mkdir -p "$machine"
machine=$(cd "$machine" && pwd)
mkdir -p "$machine/c:/Program Files/WordTalk" "$machine/AppData/Microsoft/Word/Startup"
cp "$here/WordTalk.dot" "$machine/c:/Program Files/WordTalk/WordTalk.dot"
cp "$here/../src/bin/Debug/net48/"* "$machine/c:/Program Files/WordTalk/"
key="$HOME/.mono/registry/CurrentUser/software/microsoft/windows/currentversion/explorer/shell folders"
mkdir -p "$key"
printf '<values>\n<value name="AppData"\ntype="string">%s</value>\n</values>\n' "$machine/AppData" > "$key/values.xml"
cd "$machine"
MONO_IOMAP=all exec mono "$machine/c:/Program Files/WordTalk/WordTalk.exe"
