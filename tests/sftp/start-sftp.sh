#!/bin/bash
# Local SFTP update server for the Updater (and Seite 1): a private OpenSSH sshd on 127.0.0.1 with its own config,
# its own host key and a key login for the current user, serving a test update folder laid out as the Updater reads
# it (Seite1/Seite1_Update/...). Needs Debian's openssh-server.
# Usage:  eval "$(tests/sftp/start-sftp.sh [DIR])"     DIR: state folder (default /tmp/s1-sftp)
#         port: S1_ServerPort (default 2222). Prints the settings for the Updater as export lines.
# Stop:   tests/sftp/stop-sftp.sh [DIR]
set -e
DIR=$(realpath -m "${1:-/tmp/s1-sftp}")
PORT=${S1_ServerPort:-2222}
HERE=$(dirname "$0")
"$HERE/stop-sftp.sh" "$DIR" >/dev/null 2>&1 || true
mkdir -p "$DIR"

# Update folder as on the update server
U="$DIR/root/Seite1/Seite1_Update"
rm -rf "$DIR/root"
mkdir -p "$U/Graphics" "$U/Userdata/Wortlisten" "$U/Userdata/Vorlagen/Unterordner" "$U/Userdata/CloudFiles" "$U/UpdatedMachines" \
         "$DIR/root/Seite1/Seite1_License"
printf '2025.06.17-1\n' > "$U/Version.txt"          # one line with its line end, as text files are written
printf '2025.06.17-1' > "$U/Testversion.txt"
{
  printf '{\\rtf1\\ansi\\deff0{\\fonttbl{\\f0 Tahoma;}}\\f0\\fs20\n{\\b Seite 1 - Version 2025.06.17-1}\\par\\par\n'
  for i in $(seq 1 40); do printf -- '- \\'"'"'c4nderung %d: Verbesserungen im Manuskript und in der Hilfe\\par\n' "$i"; done
  printf '}\n'
} > "$U/Releasenotes.rtf"
printf 'Seite 1, Version 2025.06.17-1 (test file)\n' > "$U/Seite-1_NEU.exe"
head -c 3000000 /dev/zero | tr '\0' '.' >> "$U/Seite-1_NEU.exe"   # about a program's size
printf 'Hilfe-Datenbank 2025.06.17-1 (test file)\n' > "$U/Help.ecc"
PNG=iVBORw0KGgoAAAANSUhEUgAAAAEAAAABCAYAAAAfFcSJAAAAC0lEQVR4nGNgAAIAAAUAAXpeqz8AAAAASUVORK5CYII=
echo "$PNG" | base64 -d > "$U/Graphics/Hilfe_Start.png"
echo "$PNG" | base64 -d > "$U/Graphics/Hilfe_Manuskript.png"
printf 'Protagonist\nAntagonist\n' > "$U/Userdata/Wortlisten/Wortliste.txt"
printf 'Vorlage Kapitel\n' > "$U/Userdata/Vorlagen/Kapitel.txt"
printf 'Cloud-Ordner\n' > "$U/Userdata/CloudFiles/Liesmich.txt"

# Keys: host key of the server, client key for the login
[ -f "$DIR/host_ed25519" ] || ssh-keygen -q -t ed25519 -N '' -C s1-sftp-host -f "$DIR/host_ed25519"
[ -f "$DIR/client_ed25519" ] || ssh-keygen -q -t ed25519 -N '' -C s1-sftp-client -f "$DIR/client_ed25519"
cp "$DIR/client_ed25519.pub" "$DIR/authorized_keys"

cat > "$DIR/sshd_config" <<CFG
Port $PORT
ListenAddress 127.0.0.1
HostKey $DIR/host_ed25519
PidFile $DIR/sshd.pid
AuthorizedKeysFile $DIR/authorized_keys
PubkeyAuthentication yes
PasswordAuthentication no
KbdInteractiveAuthentication no
PermitRootLogin prohibit-password
UsePAM no
StrictModes no
Subsystem sftp internal-sftp -d $DIR/root
CFG

[ "$(id -u)" = 0 ] && mkdir -p /run/sshd
/usr/sbin/sshd -f "$DIR/sshd_config" -E "$DIR/sshd.log"
for i in $(seq 1 50); do
  (exec 3<>"/dev/tcp/127.0.0.1/$PORT") 2>/dev/null && break
  sleep 0.1
done
(exec 3<>"/dev/tcp/127.0.0.1/$PORT") 2>/dev/null || { echo "sshd did not start, see $DIR/sshd.log" >&2; exit 1; }

echo "export S1_ServerPath=127.0.0.1"
echo "export S1_ServerPort=$PORT"
echo "export S1_FTP_USER=$(id -un)"
echo "export S1_FTP_KeyFile=$DIR/client_ed25519"
echo "export S1_ServerFingerprint=$(ssh-keygen -l -E sha256 -f "$DIR/host_ed25519.pub" | awk '{print $2}')"
