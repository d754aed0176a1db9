#!/bin/bash
# Starts what MoistRoom2 talks to here, each on this machine only:
#  - the relay box stand-in (stubs/relay): pseudo-terminals /dev/ttyUSB0-1, log in $STANDINS/relay.log
#  - PostgreSQL with role and database moistroom (password moistroom) and src/schema.sql applied
#  - the SQL Server stand-in (stubs/SqlServer) on 127.0.0.1:1433, handing on to PostgreSQL
#  - an SMTP server (python3-aiosmtpd, stubs/smtp) on 127.0.0.1:25 with STARTTLS and the login
#    controller@example.com / moistroom, mail kept in $STANDINS/mail (a Maildir); its certificate,
#    for localhost, is made once and trusted the Debian way (update-ca-certificates, whose hook
#    updates Mono's store; a new subject each time, as Mono's store files certificates by subject)
# Already running pieces are left as they are. Needs root (ports below 1024, /dev links).
set -euo pipefail
cd "$(dirname "$0")/.."
STANDINS=${STANDINS:-/tmp/moistroom-standins}
mkdir -p "$STANDINS"

gcc -shared -fPIC -o stubs/relay/ptyshim.so stubs/relay/ptyshim.c -ldl
[ -e /dev/ttyUSB0 ] || bash stubs/relay/relay-box.sh 2 "$STANDINS/relay.log"

pg_ctlcluster 15 main status >/dev/null 2>&1 || pg_ctlcluster 15 main start
su postgres -c "psql -qtc \"SELECT 1 FROM pg_roles WHERE rolname='moistroom'\"" | grep -q 1 ||
    su postgres -c "psql -qc \"CREATE ROLE moistroom LOGIN PASSWORD 'moistroom'\""
su postgres -c "psql -qtc \"SELECT 1 FROM pg_database WHERE datname='moistroom'\"" | grep -q 1 ||
    su postgres -c "createdb -O moistroom moistroom"
PGPASSWORD=moistroom PGOPTIONS="-c client_min_messages=warning" psql -q -h 127.0.0.1 -U moistroom moistroom -f src/schema.sql

if ! (exec 3<>/dev/tcp/127.0.0.1/1433) 2>/dev/null; then
    dotnet build -nologo -v q stubs/SqlServer/SqlServerStandIn.vbproj >/dev/null
    nohup mono stubs/SqlServer/bin/Debug/net48/SqlServerStandIn.exe 1433 > "$STANDINS/sqlserver.log" 2>&1 &
fi
if ! (exec 3<>/dev/tcp/127.0.0.1/25) 2>/dev/null; then
    if [ ! -e "$STANDINS/smtp-cert.pem" ]; then
        openssl req -x509 -newkey rsa:2048 -nodes -days 3650 -subj "/CN=localhost/O=MoistRoom2 SMTP $(date +%s)" -addext subjectAltName=DNS:localhost \
            -addext basicConstraints=critical,CA:FALSE -keyout "$STANDINS/smtp-key.pem" -out "$STANDINS/smtp-cert.pem" 2>/dev/null
        cp "$STANDINS/smtp-cert.pem" /usr/local/share/ca-certificates/moistroom-smtp.crt
        update-ca-certificates >/dev/null 2>&1
    fi
    nohup /usr/bin/python3 stubs/smtp/smtp-server.py 127.0.0.1 25 "$STANDINS/mail" "$STANDINS/smtp-cert.pem" \
        "$STANDINS/smtp-key.pem" controller@example.com moistroom > "$STANDINS/smtp.log" 2>&1 &
fi
for port in 1433 25; do
    for i in $(seq 50); do (exec 3<>/dev/tcp/127.0.0.1/$port) 2>/dev/null && break; sleep 0.2; done
done
