#!/usr/bin/env bash
# Builds everything and runs all tests: starts MariaDB (as root) and Xvfb when they are not running.
set -euo pipefail
cd "$(dirname "$0")/.."
export LANG=en_GB.UTF-8 MONO_IOMAP=all Temp=/tmp
mkdir -p "$HOME/Desktop"   # the Excel-format exports save to the Desktop
if [ "$(id -u)" = 0 ]; then
  printf '[mysqld]\nlower_case_table_names=1\nsql_mode=NO_ENGINE_SUBSTITUTION\n' > /etc/mysql/mariadb.conf.d/99-epf.cnf
  mysqladmin ping >/dev/null 2>&1 || service mariadb start >/dev/null
  [ "$(mysql -N -e 'select @@lower_case_table_names, @@sql_mode')" = "1	NO_ENGINE_SUBSTITUTION" ] || service mariadb restart >/dev/null
  mysql -e "CREATE USER IF NOT EXISTS 'epf'@'localhost' IDENTIFIED BY 'epf'; CREATE USER IF NOT EXISTS 'epf'@'127.0.0.1' IDENTIFIED BY 'epf';
            GRANT ALL ON *.* TO 'epf'@'localhost' WITH GRANT OPTION; GRANT ALL ON *.* TO 'epf'@'127.0.0.1' WITH GRANT OPTION;"
  # the tests make their companies afresh: drop those of earlier runs (this is the test server)
  for db in $(mysql -N -e "show databases like 'payroll%'"); do mysql -e "drop database \`$db\`"; done
fi
if [ -z "${DISPLAY:-}" ]; then
  export DISPLAY=:99
  pgrep -f "Xvfb :99" >/dev/null || { Xvfb :99 -screen 0 1280x1024x24 >/dev/null 2>&1 & sleep 2; }
fi
# the FTP server of Upload/Receive Data To Server (App.config: ftp://127.0.0.1:2121, epf/epf)
mkdir -p /tmp/epf-ftp
pgrep -f "pyftpdlib -i 127.0.0.1 -p 2121" >/dev/null || { /usr/bin/python3 -m pyftpdlib -i 127.0.0.1 -p 2121 -u epf -P epf -w -d /tmp/epf-ftp >/dev/null 2>&1 & sleep 1; }
dotnet build Program.sln -nologo -v q
# the mail server of email_send (smtp.<sender's domain>.com:587, STARTTLS): stubs/MailServer keeps each
# message in /tmp/epf-mail; the tests send from example.com, mapped to this machine with a trusted certificate
if [ "$(id -u)" = 0 ]; then
  grep -q " smtp.example.com" /etc/hosts || echo "127.0.0.1 smtp.example.com" >> /etc/hosts
  if [ ! -f /etc/ssl/private/epf-smtp.pfx ]; then
    openssl req -x509 -newkey rsa:2048 -nodes -days 3650 -subj "/CN=smtp.example.com" -addext "subjectAltName=DNS:smtp.example.com" \
      -keyout /etc/ssl/private/epf-smtp.key -out /usr/local/share/ca-certificates/epf-smtp.crt 2>/dev/null
    openssl pkcs12 -export -legacy -in /usr/local/share/ca-certificates/epf-smtp.crt -inkey /etc/ssl/private/epf-smtp.key -out /etc/ssl/private/epf-smtp.pfx -passout pass:
    update-ca-certificates >/dev/null && cert-sync /etc/ssl/certs/ca-certificates.crt >/dev/null
  fi
  pgrep -f "MailServer.exe 127.0.0.1 587" >/dev/null || { mono stubs/MailServer/bin/Debug/net48/MailServer.exe 127.0.0.1 587 /tmp/epf-mail /etc/ssl/private/epf-smtp.pfx >/dev/null 2>&1 & sleep 1; }
fi
rc=0
timeout 2400 dotnet test tests/Program.Tests.vbproj --no-build -nologo 2>&1 | tee /tmp/epf-test.log || rc=$?
# the plain closing line: N passed, N failed
grep -E "^(Passed|Failed)!" /tmp/epf-test.log | sed -E 's/.*Failed: +([0-9]+), Passed: +([0-9]+).*/\2 passed, \1 failed/'
exit $rc
