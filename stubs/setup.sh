#!/bin/bash
# Setup for the stand-in of the launcher's web servers and Steam (stubs/Server): maps every host name
# the launcher calls to 127.0.0.1 in /etc/hosts, makes a local CA and one server certificate for all
# the names (stubs/Server/certs/, not committed), has Mono and the system trust the CA, and builds
# the stand-in. It also has fontconfig draw the forms' "Microsoft Sans Serif" with the metric-alike
# Liberation Sans (fonts-liberation), so the forms keep their designed sizes under Mono.
# Run as root: bash stubs/setup.sh. Safe to run again.
set -e
here="$(cd "$(dirname "$0")" && pwd)"
certs="$here/Server/certs"
names="cloud.launcher-host.example launcher-host.example launcher.example cloud.launcher.example
cloud.example cloud.gamehost.example gamehost.example cloud.apocalypse-revived.example
apocalypse-revived.example cloud.launcher-files.example docs.launcher-files.example updates.example
launcher-services.example rewards.example cloud.ixsanix.co.uk steamcommunity.com api.steampowered.com
raw.githubusercontent.com"
names="$(echo $names)"

# Host names -> 127.0.0.1 (one marked line, replaced on each run; /etc/hosts is written in place
# because it may be a mount point).
marker="# launcher stand-in (stubs/setup.sh)"
{ grep -vF "$marker" /etc/hosts || true; echo "127.0.0.1 $names $marker"; } > /tmp/hosts.standin
cat /tmp/hosts.standin > /etc/hosts
rm -f /tmp/hosts.standin

# CA and server certificate, made again only when the list of names changed.
mkdir -p "$certs"
if [ ! -f "$certs/server.pfx" ] || [ "$(cat "$certs/names.txt" 2>/dev/null)" != "$names" ]; then
    cd "$certs"
    # A new name for each CA, so Mono's stores (files named by subject) never keep an older one.
    openssl req -x509 -newkey rsa:2048 -nodes -days 3650 -subj "/CN=Launcher stand-in CA $(date +%s)" \
        -keyout ca.key -out ca.crt 2>/dev/null
    openssl req -newkey rsa:2048 -nodes -subj "/CN=launcher stand-in" \
        -keyout server.key -out server.csr 2>/dev/null
    {
        echo "basicConstraints=CA:FALSE"
        echo "extendedKeyUsage=serverAuth"
        echo "subjectAltName=$(echo "$names" | sed 's/\([^ ]*\)/DNS:\1/g; s/ /,/g')"
    } > server.ext
    openssl x509 -req -in server.csr -CA ca.crt -CAkey ca.key -CAcreateserial -days 3650 \
        -extfile server.ext -out server.crt 2>/dev/null
    # Mono reads only the older PKCS#12 ciphers.
    openssl pkcs12 -export -legacy -in server.crt -inkey server.key -passout pass:standin -out server.pfx
    echo "$names" > names.txt
    cd - > /dev/null
fi

# Trust the CA: the system store (curl), Mono's machine store and the user's Mono store.
cp "$certs/ca.crt" /usr/local/share/ca-certificates/launcher-standin-ca.crt
update-ca-certificates --fresh > /dev/null 2>&1
cert-sync --quiet /etc/ssl/certs/ca-certificates.crt
cert-sync --quiet --user "$certs/ca.crt"

# "Microsoft Sans Serif" -> Liberation Sans (else DejaVu Sans, wider, and AutoScaleMode.Font grows the forms).
cat > /etc/fonts/conf.d/29-launcher-ms-sans-serif.conf <<'EOF'
<?xml version="1.0"?>
<!DOCTYPE fontconfig SYSTEM "fonts.dtd">
<fontconfig>
  <alias binding="same">
    <family>Microsoft Sans Serif</family>
    <accept><family>Liberation Sans</family></accept>
  </alias>
</fontconfig>
EOF

dotnet build "$here/Server/Server.vbproj" -nologo -v q
