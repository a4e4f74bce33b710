#!/usr/bin/env bash
# Starts, on 127.0.0.1, the servers that the program talks to (stubs/local.config points it at them):
# FTP (Debian's pyftpdlib) on 2121 with the root that FTPserver expects, MariaDB on 3306 with the
# database that connString names, made from src/schema.sql, and SMTP (Debian's aiosmtpd) on 587 with
# STARTTLS, whose certificate for localhost Mono trusts, keeping mail in $SERVERY/mail. Their files
# lie in $SERVERY.
set -euo pipefail
cd "$(dirname "$0")/.."
data=${SERVERY:-/tmp/daldelin-servery}
ftp=$data/ftp/usb1_1
mkdir -p "$ftp/data" "$ftp/download"
[ -f "$ftp/data/num.ver" ] || printf 1.0.0.0 > "$ftp/data/num.ver"
dotnet build -v q stubs/Instalator -o "$data/instalator" > /dev/null
cp "$data/instalator/Instalator.exe" "$ftp/download/CaldarioTrezorSetup.exe"

bezi() { (exec 3<>"/dev/tcp/127.0.0.1/$1") 2>/dev/null; }
if ! bezi 2121; then
  # pyftpdlib refuses SIZE in ASCII mode, FtpWebRequest asks it so (DownloadFile): here it answers.
  nohup /usr/bin/python3 -c 'if True:
    import pyftpdlib.__main__ as m
    class Handler(m.FTPHandler):
        def ftp_SIZE(self, path):
            self._current_type, typ = "i", self._current_type
            super().ftp_SIZE(path)
            self._current_type = typ
    m.FTPHandler = Handler
    m.main()' -i 127.0.0.1 -p 2121 -w -d "$data/ftp" \
    -u FTP_USER_PLACEHOLDER -P FTP_PASSWORD_PLACEHOLDER > "$data/ftp.log" 2>&1 &
fi
if ! bezi 3306; then
  novy=; [ -d "$data/db" ] || { mariadb-install-db --user=mysql --skip-test-db --datadir="$data/db" > "$data/db.log"; novy=1; }
  nohup mariadbd --user=mysql --datadir="$data/db" --socket="$data/db/db.sock" --port=3306 \
    --bind-address=127.0.0.1 >> "$data/db.log" 2>&1 &
  for i in $(seq 60); do bezi 3306 && break; sleep 0.5; done
  if [ -n "$novy" ]; then
    mariadb -S "$data/db/db.sock" -e "CREATE DATABASE \`20182_trezor\`;
      CREATE USER '<db-user>'@'%' IDENTIFIED BY '<db-password>';
      GRANT ALL ON \`20182_trezor\`.* TO '<db-user>'@'%';"
    mariadb -S "$data/db/db.sock" 20182_trezor < src/schema.sql
  fi
fi
if ! bezi 587; then
  if [ ! -f "$data/smtp.crt" ]; then
    openssl req -x509 -newkey rsa:2048 -nodes -days 3650 -subj /CN=localhost \
      -addext subjectAltName=DNS:localhost,IP:127.0.0.1 -keyout "$data/smtp.key" -out "$data/smtp.crt" 2> /dev/null
    cp "$data/smtp.crt" /usr/local/share/ca-certificates/daldelin-smtp.crt
    # The update drops a replaced certificate (same name, new key) from Mono's BTLS store: a second sync adds it.
    update-ca-certificates > /dev/null
    cert-sync /etc/ssl/certs/ca-certificates.crt > /dev/null
  fi
  # Mono's SmtpClient speaks TLS 1.0 with SHA-1 signatures, which OpenSSL's defaults refuse; the
  # server takes SendMail's credentials and no others.
  printf 'openssl_conf = c\n[c]\nssl_conf = s\n[s]\nsystem_default = d\n[d]\nMinProtocol = TLSv1\nCipherString = DEFAULT@SECLEVEL=0\n' > "$data/openssl.cnf"
  OPENSSL_CONF=$data/openssl.cnf nohup /usr/bin/python3 -c 'if True:
    import ssl, sys, threading
    from aiosmtpd.controller import Controller
    from aiosmtpd.handlers import Mailbox
    from aiosmtpd.smtp import AuthResult
    tls = ssl.create_default_context(ssl.Purpose.CLIENT_AUTH)
    tls.load_cert_chain(sys.argv[1], sys.argv[2])
    def ucet(server, session, envelope, mechanism, auth):
        return AuthResult(success=(auth.login, auth.password) == (b"<smtp-user>", b"<smtp-password>"))
    Controller(Mailbox(sys.argv[3]), hostname="127.0.0.1", port=587, tls_context=tls,
               require_starttls=True, authenticator=ucet).start()
    threading.Event().wait()' "$data/smtp.crt" "$data/smtp.key" "$data/mail" > "$data/smtp.log" 2>&1 &
fi
for i in $(seq 60); do bezi 2121 && bezi 3306 && bezi 587 && exit 0; sleep 0.5; done
echo "servers did not start: see $data" >&2; exit 1
