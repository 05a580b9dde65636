#!/bin/bash
# Installs what CarService Manager needs on a Debian machine, starts MariaDB, creates the program's
# database user and, when the schema exists, the database. Run as root from anywhere.
set -e
cd "$(dirname "$0")/.."
PAQUETES="mono-complete mariadb-server mariadb-client xvfb xauth libgdiplus locales"
if ! dpkg -s $PAQUETES >/dev/null 2>&1; then
    apt-get update -qq
    DEBIAN_FRONTEND=noninteractive apt-get install -y -qq $PAQUETES >/dev/null
fi

# The code reads dates as on a Spanish (Mexico) Windows: the program and the tests run with LANG=es_MX.UTF-8.
if ! locale -a | grep -qi "es_MX.utf8"; then
    sed -i 's/^# *es_MX.UTF-8/es_MX.UTF-8/' /etc/locale.gen
    locale-gen >/dev/null
fi

# The code names its tables in mixed case, as MySQL on Windows takes them: table names here are
# case-insensitive too. The program runs mysqldump.exe and mysql.exe from "@@basedir" & "bin\":
# basedir keeps its trailing slash, and the .exe names lead to wrappers that turn the Windows
# paths the program passes into Unix ones.
CNF=/etc/mysql/mariadb.conf.d/99-carservicemanager.cnf
if ! grep -q lower_case_table_names $CNF 2>/dev/null; then
    printf '[mysqld]\nlower_case_table_names = 1\nbasedir = /usr/\n' > $CNF
    mysqladmin ping >/dev/null 2>&1 && service mariadb restart >/dev/null
fi
for programa in mysqldump mysql; do
    printf '#!/bin/bash\n# Wrapper for CarService Manager: Windows paths in the arguments become Unix paths.\nexec /usr/bin/%s "${@//\\\\//}"\n' $programa > /usr/bin/$programa.exe
    chmod +x /usr/bin/$programa.exe
done
# Images of articles and orders go to C:\Users\Public\ImagenesCSM: under Mono, a folder of that
# name in the program's folder (the README's start folder).
mkdir -p "src/bin/Debug/net48/C:/Users/Public/ImagenesCSM/Ordenes" "src/bin/Debug/net48/C:/Users/Public/ImagenesCSM/Articulos"
# The program's working folder for them is "/usr/bin\" as it is written.
[ -e '/usr/bin\' ] || ln -s bin '/usr/bin\'

if ! mysqladmin ping >/dev/null 2>&1; then
    service mariadb start >/dev/null || (mysqld_safe >/dev/null 2>&1 &)
    for i in $(seq 1 30); do mysqladmin ping >/dev/null 2>&1 && break; sleep 1; done
fi

# The program's user (README): csm / csm on localhost:3306.
mysql -e "CREATE USER IF NOT EXISTS 'csm'@'localhost' IDENTIFIED BY 'csm'; GRANT ALL PRIVILEGES ON *.* TO 'csm'@'localhost'; FLUSH PRIVILEGES;"

# The schema: db/carservicemanager.sql, then the routines of each area (db/*.sql).
if ! mysql -e "USE carservicemanager" 2>/dev/null; then
    for archivo in db/carservicemanager.sql $(ls db/*.sql | grep -v /carservicemanager.sql); do
        mysql < $archivo
    done
fi
echo "setup: MariaDB running, user csm ready"
