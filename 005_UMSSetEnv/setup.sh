#!/usr/bin/env bash
# Lays out the host that UMSSetEnv expects (../shared/HOST.md), for the start and the tests:
# MariaDB with the IP_UMS database, the run folder copied from AppPath/, win.ini, the account
# lists, the service states, Tomcat's folder, the registry keys, PATH and C:/temp.
# Source it: it exports what the program reads.
here=$(cd "$(dirname "${BASH_SOURCE[0]}")" && pwd)
root=$(dirname "$here")
export RUN_DIR="$root/run" MONO_IOMAP=all
if ! mariadb-admin ping >/dev/null 2>&1; then
  service mariadb start >/dev/null || { (mysqld_safe >/dev/null 2>&1 &); sleep 5; }
fi
mariadb -u root -e "CREATE DATABASE IF NOT EXISTS IP_UMS;
  CREATE USER IF NOT EXISTS 'ums'@'localhost' IDENTIFIED BY 'YOUR_PASSWORD';
  CREATE USER IF NOT EXISTS 'ums'@'127.0.0.1' IDENTIFIED BY 'YOUR_PASSWORD';
  GRANT ALL ON IP_UMS.* TO 'ums'@'localhost'; GRANT ALL ON IP_UMS.* TO 'ums'@'127.0.0.1';"
for script in ms_ums.sql ms_umsdata_etc.sql; do
  mariadb -u ums -pYOUR_PASSWORD IP_UMS < "$here/AppPath/bin_u?/$script"
done
rm -rf "$RUN_DIR" && mkdir -p "$RUN_DIR/services" "$RUN_DIR/C:/temp"
cp -r "$here/AppPath" "$RUN_DIR/app"
cp -r "$root/stubs/tomcat" "$RUN_DIR/tomcat" && mkdir -p "$RUN_DIR/tomcat/shared/lib"
mkdir -p "$RUN_DIR/app/ums/userdata/"{voicemail,email,ann,fax,greet,name} "$RUN_DIR/app/ums/defdata"
cp "$root/stubs/bin/MailFetchEx.exe" "$RUN_DIR/app/ums/bin/"
cp "$root/stubs/bin/IP_UMS_SERVICE.start" "$RUN_DIR/services/"
echo Running > "$RUN_DIR/services/IP_UMS_SERVICE.state"
echo Running > "$RUN_DIR/services/Tomcat5.state"
printf '[OfficeServIPUMS]\nAppPath=%s/app/\n' "$RUN_DIR" > "$RUN_DIR/win.ini"
printf 'administrator\t.\tsecret\n' > "$RUN_DIR/logon_users"
printf 'exchange.local\tuser@example.com;EXCHANGE\\user\tsecret word\n' > "$RUN_DIR/exchange_users"
export WIN_INI="$RUN_DIR/win.ini" LOGON_USERS="$RUN_DIR/logon_users" EXCHANGE_USERS="$RUN_DIR/exchange_users"
export SERVICES_DIR="$RUN_DIR/services" PATH="$root/stubs/bin:$PATH"
export LD_LIBRARY_PATH="$here/src/bin/Debug/net48${LD_LIBRARY_PATH:+:$LD_LIBRARY_PATH}"
# The TTS engine's voices, as SetExistVoice looks them up; American English (Tom), Australian
# English (Lee) and French (Sebastien) are not installed.
voices="American English (Jennifer)|American English (Jill)|British English (Daniel)|British English (Emily)"
voices+="|Australian English (Karen)|Indian English (Sangeeta)|Mexican Spanish (Javier)|Mexican Spanish (Paulina)"
voices+="|Spanish (Isabel)|French (Virginie)|Canadian French (Felix)|Canadian French (Julie)|Dutch (Claire)"
voices+="|Belgian Dutch (Ellen)|Portuguese (Madalena)|Brazilian Portuguese  (Raquel)|Hong Kong Cantonese B5 (Sin-Ji)"
voices+="|Mandarin Chinese B5 (Mei-Ling)|German (Steffi)|Italian (Silvia)|Danish (Nanna)|Swedish (Ingrid)"
voices+="|Norwegian (Nora)|Polish (Agata)|Russian (Katerina)|Japanese (Kyoko)|Korean (Narae)|Basque (Arantxa)"
csharp -e "var lm = Microsoft.Win32.Registry.LocalMachine;
  lm.CreateSubKey(@\"SOFTWARE\\ScanSoft\\RealSpeak 4.0\").SetValue(\"InstallPath\", \"$RUN_DIR/realspeak\");
  lm.DeleteSubKeyTree(@\"SOFTWARE\\ScanSoft\\RealSpeak 4.0\\Language Resources\", false);
  foreach (var voice in \"$voices\".Split('|')) lm.CreateSubKey(@\"SOFTWARE\\ScanSoft\\RealSpeak 4.0\\Language Resources\\\" + voice);
  lm.CreateSubKey(@\"SOFTWARE\\Microsoft\\Microsoft SQL Server\\90\").SetValue(\"VerSpecificRootDir\", \"$RUN_DIR/sqlserver\");
  lm.CreateSubKey(@\"SOFTWARE\\Apache Software Foundation\\Tomcat\\5.5\").SetValue(\"InstallPath\", \"$RUN_DIR/tomcat\");" >/dev/null
