#!/usr/bin/env bash
# Writes Brirovia's user settings (My.Settings) for a local start under Mono:
#   bash local-settings.sh <path of Brirovia.exe> Name=Value ...
# Mono keeps user-scoped settings in ~/.local/share/<company>/<exe>_Url_<sha1 of file://path>/user.config
# and does not read them from Brirovia.exe.config. Settings not named keep their defaults.
set -euo pipefail
exe=$(readlink -f "$1"); shift
dir="$HOME/.local/share/Brirovia/$(basename "$exe")_Url_$(printf 'file://%s' "$exe" | sha1sum | cut -d' ' -f1)"
mkdir -p "$dir"
t='System.Configuration.%s, System, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b77a5c561934e089'
{
  echo '<?xml version="1.0" encoding="utf-8"?>'
  echo "<configuration><configSections><sectionGroup name=\"userSettings\" type=\"$(printf "$t" UserSettingsGroup)\">"
  echo "<section name=\"Brirovia.My.MySettings\" type=\"$(printf "$t" ClientSettingsSection)\" requirePermission=\"false\" /></sectionGroup></configSections>"
  echo '<userSettings><Brirovia.My.MySettings>'
  for kv in "$@"; do
    # XML-escaped: a value with & or < (e.g. DrawCode's) would make the file unreadable.
    v=${kv#*=}; v=${v//'&'/'&amp;'}; v=${v//'<'/'&lt;'}; v=${v//'>'/'&gt;'}
    echo "<setting name=\"${kv%%=*}\" serializeAs=\"String\"><value>$v</value></setting>"
  done
  echo '</Brirovia.My.MySettings></userSettings></configuration>'
} > "$dir/user.config"
echo "$dir/user.config"
