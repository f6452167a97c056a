#!/bin/bash
# Stand-in for the DAR recorder, a device that is not rebuilt here. Run as root, it makes this
# machine answer at 127.0.0.1 as the recorder does: account ubuntu with password CHANGE_ME, Debian's
# sshd on 127.0.0.1 port 22 with password login, and /media/UsbDarAudios holding Mic1 and Mic2
# (year/month/day/hour, no zero padding) and Registro.csv. It fills PuTTY's host key cache for
# 127.0.0.1, since pscp otherwise asks and abandons the copy. Running it again does no harm.
set -e
DAR=/media/UsbDarAudios
id ubuntu >/dev/null 2>&1 || useradd -m ubuntu
echo ubuntu:CHANGE_ME | chpasswd

# recordings FOLDER: two short silent recordings (8 kHz, 8-bit WAV) in FOLDER
recordings() {
    mkdir -p "$1"
    for minute in 00 30; do
        { printf 'RIFF\x44\x03\0\0WAVEfmt \x10\0\0\0\x01\0\x01\0\x40\x1f\0\0\x40\x1f\0\0\x01\0\x08\0data\x20\x03\0\0'
          head -c 800 /dev/zero | tr '\0' '\200'; } > "$1/grabacion_$minute.wav"
    done
}
for mic in Mic1 Mic2; do
    recordings "$DAR/$mic/$(date +%Y/%-m/%-d/%-H)"
    recordings "$DAR/$mic/2026/3/9/9"
    recordings "$DAR/$mic/2026/3/9/14"
done
printf 'Fecha;Hora;Evento\n2026/3/9;9;Inicio de grabacion\n2026/3/9;14;Fin de grabacion\n' > "$DAR/Registro.csv"
chown -R ubuntu: "$DAR"

ssh-keygen -A >/dev/null
mkdir -p /run/sshd
(exec 3<>/dev/tcp/127.0.0.1/22) 2>/dev/null ||
    /usr/sbin/sshd -o ListenAddress=127.0.0.1 -o Port=22 -o PasswordAuthentication=yes
for try in 1 2 3 4 5; do
    echo y | pscp -P 22 -pw CHANGE_ME -scp "ubuntu@127.0.0.1:$DAR/Registro.csv" /dev/null >/dev/null && exit
    sleep 1
done
exit 1
