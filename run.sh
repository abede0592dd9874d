#!/usr/bin/env bash
# One entry point: `bash run.sh test` installs what is missing, builds and runs the tests;
# `bash run.sh Client|Server|WebServer|Screenshot` starts the program in that role.
set -euo pipefail
cd "$(dirname "$0")"
ROLE="${1:-Client}"

need=()
command -v mono >/dev/null || need+=(mono-devel)
command -v Xvfb >/dev/null || need+=(xvfb)
[ -e /usr/lib/libgdiplus.so ] || [ -n "$(ls /usr/lib/*/libgdiplus.so* 2>/dev/null)" ] || need+=(libgdiplus)
command -v mariadbd >/dev/null || command -v mysqld >/dev/null || need+=(mariadb-server)
[ -d /usr/share/fonts/truetype/dejavu ] || need+=(fonts-dejavu-core)
[ -n "$(ls /usr/lib/*/libtesseract.so.5* 2>/dev/null)" ] || need+=(libtesseract5)
command -v dovecot >/dev/null || need+=(dovecot-imapd)
for l in eng deu rus fra ita por spa ron pol; do dpkg -s tesseract-ocr-$l >/dev/null 2>&1 || need+=(tesseract-ocr-$l); done
if [ ${#need[@]} -gt 0 ]; then
  apt-get update -qq
  DEBIAN_FRONTEND=noninteractive apt-get install -y -qq "${need[@]}" >/dev/null
fi

# Database: MariaDB on this machine, schema loaded once.
if [ -f db/schema.sql ]; then
  if ! mysqladmin ping --silent 2>/dev/null; then
    mkdir -p /run/mysqld && chown mysql:mysql /run/mysqld 2>/dev/null || true
    (mysqld_safe --user=mysql >/dev/null 2>&1 &)
    for i in $(seq 1 60); do mysqladmin ping --silent 2>/dev/null && break; sleep 1; done
  fi
  if ! mysql -e "USE telvanor" 2>/dev/null; then mysql < db/schema.sql; fi
fi

# A display for WinForms.
if [ -z "${DISPLAY:-}" ]; then
  export DISPLAY=:99
  if ! xdpyinfo >/dev/null 2>&1 && ! pgrep -x Xvfb >/dev/null; then
    (Xvfb :99 -screen 0 1280x1024x24 >/dev/null 2>&1 &)
    sleep 2
  fi
fi
export MONO_IOMAP=all
# No sound card: message-box sounds go to a silent ALSA device.
[ -e /dev/snd ] || [ -n "${ALSA_CONFIG_PATH:-}" ] || { printf 'pcm.!default { type null }\n' > /tmp/alsa-null.conf; export ALSA_CONFIG_PATH=/tmp/alsa-null.conf; }

if [ "$ROLE" = "test" ]; then
  set +e
  dotnet test tests/Telvanor.Tests.vbproj --blame-hang-timeout 10m --logger "console;verbosity=normal" | tee /tmp/telvanor-test.log
  rc=${PIPESTATUS[0]}
  p=$(grep -E "^ +Passed: +[0-9]+" /tmp/telvanor-test.log | tail -1 | grep -oE "[0-9]+" || true)
  f=$(grep -E "^ +Failed: +[0-9]+" /tmp/telvanor-test.log | tail -1 | grep -oE "[0-9]+" || true)
  echo "${p:-0} passed, ${f:-0} failed"
  exit $rc
else
  exe=src/App.Layout/bin/Debug/net48/Telvanor.exe
  [ -f "$exe" ] || dotnet build src/App.Layout/App.Layout.vbproj
  if [ "$ROLE" = "Screenshot" ] && ! (exec 3<>/dev/tcp/127.0.0.1/18080) 2>/dev/null; then
    ts=stubs/TranslationService/bin/Debug/net48/TranslationService.exe
    [ -f "$ts" ] || dotnet build stubs/TranslationService/TranslationService.vbproj
    (mono "$ts" 18080 >/dev/null 2>&1 &)
  fi
  # Each role is installed apart: it runs from its own copy of the build output (refreshed after
  # a build), which holds its own settings.ini.
  dir="$(dirname "$exe")/../roles/$ROLE"
  mkdir -p "$dir"
  cp -ru "$(dirname "$exe")"/. "$dir"/
  # Startup's "already running" check compares process names. Under mono the program's own is
  # its file's name, and another instance is named after its binary: the program file and a
  # copy of mono both carry the role, so a second start of a role is refused, another role not.
  cp -u "$exe" "$dir/Telvanor$ROLE.exe"
  cp -u "$exe.config" "$dir/Telvanor$ROLE.exe.config"
  [ -x "$dir/Telvanor$ROLE" ] || cp "$(readlink -f "$(command -v mono)")" "$dir/Telvanor$ROLE"
  exec "$dir/Telvanor$ROLE" "$dir/Telvanor$ROLE.exe" "$ROLE"
fi
