#!/bin/sh
# Stand-in for the Windows ODBC installer's registration: writes the drivers that unixODBC knows
# into Mono's registry, under the key that ParamDB lists, and defines the DSN "Cumulus2SQL" for
# the local MariaDB (database meteo, user cumulus).
set -e
odbcinst -q -d | sed 's/^\[\(.*\)\]$/\1/' | while read -r driver; do
  csharp -e "Microsoft.Win32.Registry.LocalMachine.CreateSubKey(@\"SOFTWARE\\ODBC\\ODBCINST.INI\\ODBC Drivers\").SetValue(\"$driver\", \"Installed\");"
done
odbcinst -i -s -h -r <<DSN
[Cumulus2SQL]
Driver=MariaDB Unicode
Server=localhost
Port=3306
Database=meteo
User=cumulus
Password=cumulus
DSN
