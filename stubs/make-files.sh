#!/bin/bash
# Stand-in data for the README's start: makes the files that the sample store's tasks point at,
# in FOLDER (default /tmp/taskdoctor/files), from a .NET EXE that the SDK built: unsigned.exe,
# trusted.exe (signed by a throwaway root, root.cer, to be put into Mono's Trust store), untrusted.exe
# (an unknown signer), changed.exe (changed after signing), language.exe (in the invariant language,
# the system's when LANG is C) and eicar.exe (the EICAR test string).
set -e
out=${1:-/tmp/taskdoctor/files}
exe=${2:?usage: make-files.sh FOLDER EXE}
mkdir -p "$out" && cd "$out" && rm -f ./*.exe
cp "$exe" unsigned.exe
for who in root other; do
    openssl req -x509 -newkey rsa:2048 -nodes -keyout $who.key -out $who.pem -days 3650 -subj "/CN=TaskDoctor sample $who" 2>/dev/null
done
osslsigncode sign -certs root.pem -key root.key -in unsigned.exe -out trusted.exe >/dev/null
osslsigncode sign -certs other.pem -key other.key -in unsigned.exe -out untrusted.exe >/dev/null
cp trusted.exe changed.exe && printf 'X' | dd of=changed.exe bs=1 seek=200 conv=notrunc 2>/dev/null
cp /usr/lib/mono/4.5/mscorlib.dll language.exe
printf '%s\nInvoke-Expression\n' 'X5O!P%@AP[4\PZX54(P^)7CC)7}$EICAR-STANDARD-ANTIVIRUS-TEST-FILE!$H+H*' > eicar.exe
openssl x509 -in root.pem -outform DER -out root.cer
