# Setup for SELL on a Debian machine, run as root; safe to run twice. Source it
# (". stubs/setup.sh") so that DISPLAY and SELL_RUN reach what follows.
# Installs Mono, Xvfb, MariaDB (stand-in for MySQL) with its ODBC driver under the name the code
# asks for, an FTP server (pyftpdlib), a mail server (aiosmtpd), SQLite with its ODBC driver (for
# the Access file) and an on-screen keyboard (xvkbd); starts them; prepares the working folder
# run/ that the program reads by relative path.
SELL_ROOT=$(cd "$(dirname "${BASH_SOURCE[0]}")/.." && pwd)
export SELL_RUN="$SELL_ROOT/run" SELL_FTP=/srv/sell-ftp SELL_MAIL=/srv/sell-mail
export DEBIAN_FRONTEND=noninteractive
if ! command -v mono >/dev/null || ! command -v xvkbd >/dev/null || ! [ -x /usr/sbin/mariadbd ] ||
   ! dpkg -s odbc-mariadb python3-pyftpdlib libsqliteodbc sqlite3 python3-aiosmtpd >/dev/null 2>&1; then
  apt-get update -q
  apt-get install -y -q mono-complete xvfb mariadb-server mariadb-client odbc-mariadb unixodbc \
    python3-pyftpdlib xvkbd libsqliteodbc sqlite3 python3-aiosmtpd >/dev/null
fi

# Display
if [ -z "${DISPLAY:-}" ]; then
  n=99; while [ -e /tmp/.X11-unix/X$n ] || [ -e /tmp/.X$n-lock ]; do n=$((n+1)); done
  Xvfb :$n -screen 0 1920x1200x24 >/dev/null 2>&1 &
  export DISPLAY=:$n
  for i in $(seq 50); do [ -e /tmp/.X11-unix/X$n ] && break; sleep 0.1; done
fi

# Database: lower_case_table_names=1 since the code writes Config, CONFIG and config
cat > /etc/mysql/mariadb.conf.d/99-sell.cnf <<'CNF'
[mysqld]
lower_case_table_names=1
local_infile=1
CNF
if ! mysqladmin ping >/dev/null 2>&1; then
  mkdir -p /run/mysqld && chown mysql:mysql /run/mysqld
  (mysqld_safe >/dev/null 2>&1 &)
  for i in $(seq 100); do mysqladmin ping >/dev/null 2>&1 && break; sleep 0.3; done
fi
mysql -e "ALTER USER root@localhost IDENTIFIED VIA unix_socket OR mysql_native_password USING PASSWORD('root')"
driver=$(dpkg -L odbc-mariadb | grep 'libmaodbc.so$' | head -n 1)
if ! grep -q '^\[MySQL ODBC 3.51 Driver\]' /etc/odbcinst.ini 2>/dev/null; then
  printf '[MySQL ODBC 3.51 Driver]\nDriver=%s\n' "$driver" >> /etc/odbcinst.ini
fi
if ! mysql -e "USE IMP_RP" 2>/dev/null; then mysql < "$SELL_ROOT/src/archivi.sql"; fi
if [ "$(mysql -N -e 'SELECT COUNT(*) FROM IMP_RP.config')" = 0 ]; then
  mysql IMP_RP -e "INSERT INTO config (1_anno_gestione,costi,totdoc_visible,tip_db,server_db,nome_db,porta_db,utente_db,pw_db,server_ftp,utente_ftp,pw_ftp,import_ftp,export_ftp,siglazie,disponibili) VALUES ('2025','SI','SI','Mysql','localhost','IMP_RP','3306','root','root','127.0.0.1:2121','sell','sell','import','export','IMP','NO')"
fi

# A server of this machine answers on port $1
listening() { (exec 3<>/dev/tcp/127.0.0.1/$1) 2>/dev/null; }

# FTP host
mkdir -p "$SELL_FTP/import" "$SELL_FTP/export"
if ! listening 2121; then
  (/usr/bin/python3 -m pyftpdlib -i 127.0.0.1 -p 2121 -w -d "$SELL_FTP" -u sell -P sell >/dev/null 2>&1 &)
  for i in $(seq 50); do listening 2121 && break; sleep 0.1; done
fi

# Mail host: each message it takes is kept in the Maildir $SELL_MAIL
mkdir -p "$SELL_MAIL/new" "$SELL_MAIL/cur" "$SELL_MAIL/tmp"
if ! listening 25; then
  (/usr/bin/python3 -m aiosmtpd -n -l 127.0.0.1:25 -c aiosmtpd.handlers.Mailbox "$SELL_MAIL" >/dev/null 2>&1 &)
  for i in $(seq 50); do listening 25 && break; sleep 0.1; done
fi

# Working folder
mkdir -p "$SELL_RUN/foto" "$SELL_RUN/import" "$SELL_RUN/backup" "$SELL_RUN/utility/tastiera"
cp "$SELL_ROOT"/stubs/backup/* "$SELL_ROOT/src/archivi.sql" "$SELL_RUN/backup/"
cp "$SELL_ROOT/stubs/utility/tastiera/tastiera.exe" "$SELL_RUN/utility/tastiera/"
# The Access file C:\telreTo\db.mdb and its export folder, where Mono maps them: under run/
mkdir -p "$SELL_RUN/C:/telreTo/export"
if ! [ -e "$SELL_RUN/C:/telreTo/db.mdb" ]; then sqlite3 "$SELL_RUN/C:/telreTo/db.mdb" < "$SELL_ROOT/stubs/db.mdb.sql"; fi
