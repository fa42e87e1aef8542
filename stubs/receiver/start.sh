#!/usr/bin/env bash
# Stand-in for the satellite receiver (a device, not rebuilt) for runs and tests of DogSettings:
# its FTP server is Debian's vsftpd serving FOLDER as the receiver's "/" (so the profile's Dir1
# /etc/tuxbox/ is FOLDER/etc/tuxbox/), its telnet service is stubs/TelnetReceiver, which logs in and
# records each command in FOLDER.run/telnet.log. Both listen on 127.0.0.1 only. Needs root (vsftpd
# checks the login through PAM and chroots into FOLDER); writes the PAM service file
# /etc/pam.d/dogsettings-receiver-FTPPORT, which stop removes. Its files are in FOLDER.run/.
#   start.sh FOLDER FTPPORT TELNETPORT [USER PASSWORD]   start both (login root/dreambox by default)
#   start.sh stop FOLDER                                 stop the ones started for FOLDER
# The profile must name the same: Indirizzo=127.0.0.1, PortaFTP, PortaTelnet, User, Password.
set -euo pipefail
here="$(cd "$(dirname "$0")" && pwd)"

stop() {
  local run="$(realpath -m "$1").run"
  [ -f "$run/pids" ] && kill $(cat "$run/pids") 2>/dev/null || true
  rm -f "$run/pids" "/etc/pam.d/$(cat "$run/service" 2>/dev/null || echo none)"
}
if [ "${1:-}" = stop ]; then stop "$2"; exit 0; fi

folder="$(realpath -m "$1")"; ftpport="$2"; telnetport="$3"; user="${4:-root}"; password="${5:-dreambox}"
run="$folder.run"; service="dogsettings-receiver-$ftpport"
mkdir -p "$folder" "$run" /var/run/vsftpd/empty
stop "$folder"

# vsftpd asks PAM for the login: pam_userdb checks it against a one-user Berkeley DB file made here.
rm -f "$run/users.db"
USER_="$user" PASS_="$password" perl -MDB_File -e \
  'tie my %h, "DB_File", $ARGV[0], O_RDWR|O_CREAT, 0600, $DB_HASH or die "$!"; $h{$ENV{USER_}} = $ENV{PASS_}' "$run/users.db"
printf 'auth required pam_userdb.so db=%s\naccount required pam_permit.so\nsession optional pam_permit.so\n' \
  "$run/users" > "/etc/pam.d/$service"
echo "$service" > "$run/service"

cat > "$run/vsftpd.conf" <<EOF
listen=YES
listen_ipv6=NO
listen_address=127.0.0.1
listen_port=$ftpport
anonymous_enable=NO
local_enable=YES
guest_enable=YES
guest_username=root
virtual_use_local_privs=YES
write_enable=YES
local_umask=022
local_root=$folder
chroot_local_user=YES
allow_writeable_chroot=YES
pam_service_name=$service
secure_chroot_dir=/var/run/vsftpd/empty
connect_from_port_20=NO
isolate=NO
isolate_network=NO
seccomp_sandbox=NO
EOF

exe="$here/../TelnetReceiver/bin/Debug/net48/TelnetReceiver.exe"
[ -f "$exe" ] || dotnet build "$here/../TelnetReceiver/TelnetReceiver.vbproj" -nologo -v q >/dev/null

/usr/sbin/vsftpd "$run/vsftpd.conf" >>"$run/vsftpd.out" 2>&1 &
echo $! > "$run/pids"
mono "$exe" "$telnetport" "$user" "$password" "$run/telnet.log" >>"$run/telnet.out" 2>&1 &
echo $! >> "$run/pids"

# Ready when both ports answer.
for port in "$ftpport" "$telnetport"; do
  for try in $(seq 100); do
    (exec 3<>"/dev/tcp/127.0.0.1/$port") 2>/dev/null && break
    [ "$try" = 100 ] && { echo "receiver stand-in: nothing listens on 127.0.0.1:$port (see $run)" >&2; exit 1; }
    sleep 0.1
  done
done
