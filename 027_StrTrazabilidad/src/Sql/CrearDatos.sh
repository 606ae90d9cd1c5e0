#!/usr/bin/env bash
# Makes the databases of a program's data folder from T-SQL scripts, through the program's own
# SW.__DB on the SQL Server stand-in (the program's .config names the provider and the data folder).
#   bash CrearDatos.sh <program folder> <database>=<script>[,<script>...] ...
# A script without a folder is taken from this folder (027's Sql/). An existing database is replaced.
set -euo pipefail
sql=$(cd "$(dirname "$0")" && pwd)
dir=$(cd "$1" && pwd); shift
cfg=$(grep -l SqlServerStandIn "$dir"/*.exe.config | head -1)
# Mono's C# shell, run as a program of that folder, so that it reads the program's .config.
cp /usr/lib/mono/4.5/csharp.exe "$dir/CrearDatos.exe"
cp "$cfg" "$dir/CrearDatos.exe.config"
trap 'rm -f "$dir/CrearDatos.exe" "$dir/CrearDatos.exe.config"' EXIT
for arg in "$@"; do
  db=${arg%%=*}; scripts=()
  IFS=, read -ra names <<< "${arg#*=}"
  for s in "${names[@]}"; do [[ $s == */* ]] && scripts+=("$(cd "$(dirname "$s")" && pwd)/$(basename "$s")") || scripts+=("$sql/$s"); done
  (cd "$dir" && mono CrearDatos.exe -r:SW.dll -r:SqlServerStandIn.dll -e "
    var errores = new System.IO.StringWriter();
    var oyente = System.Diagnostics.Trace.Listeners.Add(new System.Diagnostics.TextWriterTraceListener(errores));
    var f = System.IO.Path.Combine(SqlServerStandIn.StandInConnection.DataFolder(), \"$db.db\");
    if (System.IO.File.Exists(f)) System.IO.File.Delete(f);
    var db = new SL.__DB(SL.__DB.TiposConexion.SqlServer, \"server=(local);database=$db\");
    if (!db.Conectar()) throw new Exception(\"$db\");
    foreach (var s in \"${scripts[*]}\".Split(' ')) { db.EjecutarSql(System.IO.File.ReadAllText(s)); Console.WriteLine(\"$db <- \" + s); }
    System.Diagnostics.Trace.Flush();
    if (errores.ToString() != \"\") { Console.Error.WriteLine(errores); Environment.Exit(1); }")
done
