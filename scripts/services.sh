#!/usr/bin/env bash
# Starts on this machine what Fennedex needs: the share folder, CUPS with the PDF queue,
# MariaDB with the web database, the SQL Server stand-in and the AI stand-in.
# "bash scripts/services.sh fresh" starts the SQL stand-in on an empty database.
root=$(cd "$(dirname "$0")/.." && pwd)
run=$root/run
mkdir -p "$run"

# Partage \\localhost\Fennedex (MONO_IOMAP=all) avec les dossiers où le programme copie sans les créer ;
# Windows ne distingue pas la casse : fennedex et FENNEDEX sont le même dossier
mkdir -p /localhost/Fennedex/{Arts,Charges,cmd,deleted,stock/docs}
ln -sfn /localhost/Fennedex /localhost/fennedex
ln -sfn /localhost/Fennedex /localhost/FENNEDEX
# Bureau de l'utilisateur (exports vCard)
mkdir -p "$HOME/Desktop"

# CUPS : file "PDF" (cups-pdf écrit dans ~/PDF)
pgrep -x cupsd >/dev/null || cupsd
for i in $(seq 1 30); do lpstat -r 2>/dev/null | grep -q "is running" && break; sleep 1; done
lpstat -p PDF >/dev/null 2>&1 || lpadmin -p PDF -v cups-pdf:/ -E -P /usr/share/ppd/cups-pdf/CUPS-PDF_opt.ppd 2>/dev/null

# MariaDB : base du site web
if ! mysqladmin ping >/dev/null 2>&1; then
  (mysqld_safe >"$run/mysqld.log" 2>&1 &)
  for i in $(seq 1 60); do mysqladmin ping >/dev/null 2>&1 && break; sleep 1; done
fi
if [ -f "$root/src/Database/Web.sql" ]; then
  [ "$1" = fresh ] && mysql -e "DROP DATABASE IF EXISTS fennedex_web"
  mysql -e "CREATE DATABASE IF NOT EXISTS fennedex_web; CREATE USER IF NOT EXISTS 'fennedex'@'localhost' IDENTIFIED BY 'fennedex'; GRANT ALL ON fennedex_web.* TO 'fennedex'@'localhost';"
  mysql fennedex_web < "$root/src/Database/Web.sql"
fi

# Serveur SQL (stand-in TDS sur SQLite)
if [ -f "$root/build/sqlserver/SqlServer.dll" ] && { [ "$1" = fresh ] || ! (echo >/dev/tcp/127.0.0.1/1433) 2>/dev/null; }; then
  pkill -f 'build/sqlserver/SqlServer.dll' 2>/dev/null; sleep 0.5
  # Les dossiers des patients suivent leurs codes : une base vide repart d'un dossier Documents vide
  [ "$1" = fresh ] && rm -rf "$run"/G5.db* /localhost/Fennedex/Documents
  nohup dotnet "$root/build/sqlserver/SqlServer.dll" --port 1433 --data "$run/G5.db" \
    --schema "$root/src/Database/Fennedex.sql" --instance SQLEXPRESS >"$run/sqlserver.log" 2>&1 &
  for i in $(seq 1 60); do (echo >/dev/tcp/127.0.0.1/1433) 2>/dev/null && break; sleep 0.5; done
fi

# Service d'IA (stand-in HTTP sur 127.0.0.1:8085)
if [ -f "$root/build/gemini/Gemini.dll" ] && ! (echo >/dev/tcp/127.0.0.1/8085) 2>/dev/null; then
  pkill -f 'build/gemini/Gemini.dll' 2>/dev/null
  nohup dotnet "$root/build/gemini/Gemini.dll" 8085 >"$run/gemini.log" 2>&1 &
fi
exit 0
