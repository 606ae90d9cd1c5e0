#!/usr/bin/env bash
# Example of 007 StrFileToDB (README): on database EjemploPlantillas of the SQL Server stand-in,
# with a table ZF_Plantilla made here, __Plantilla.Grabar inserts template ALB (esNueva) and then
# updates it by its code; the table is shown after each call.
# Run after `dotnet build Enterprise.sln`: bash 007_StrFileToDB/src/Ejemplo.sh
set -e
cd "$(dirname "$0")/bin/Debug"
rm -f data/EjemploPlantillas.db
cat > Ejemplo.exe.config <<'EOF'
<?xml version="1.0" encoding="utf-8"?>
<configuration>
  <system.data><DbProviderFactories>
    <add name="SQL Server stand-in" invariant="SqlServerStandIn" description="SQL Server over SQLite" type="SqlServerStandIn.SqlServerStandInFactory, SqlServerStandIn" />
  </DbProviderFactories></system.data>
  <appSettings>
    <add key="SqlServerProvider" value="SqlServerStandIn" />
    <add key="SqlServerStandIn.DataFolder" value="data" />
  </appSettings>
</configuration>
EOF
cat > Ejemplo.cs <<'EOF'
using System;
using CV = SL.__DB.CampoValor;
class Ejemplo {
  static void Mostrar(SW.__DB db) {
    foreach (System.Data.DataRow r in db.DataTable("SELECT * FROM ZF_Plantilla", null, "Table", true).Rows)
      Console.WriteLine("  ZF_Plantilla: " + string.Join(" | ", r.ItemArray));
  }
  static void Main() {
    var db = new SW.__DB(SL.__DB.TiposConexion.SqlServer, "server=.;database=EjemploPlantillas", "EjemploPlantillas");
    db.EjecutarSql("CREATE TABLE ZF_Plantilla (Plantilla varchar(20) NOT NULL PRIMARY KEY, Descripcion varchar(100))", true);
    var nueva = new StrFileToDB.__Plantilla(db, "ALB", true);
    Console.WriteLine("Grabar nueva: " + nueva.Grabar(new[] { new CV("Plantilla", "ALB"), new CV("Descripcion", "Albaranes") }));
    Mostrar(db);
    var existente = new StrFileToDB.__Plantilla(db, "ALB", false);
    Console.WriteLine("Grabar existente: " + existente.Grabar(new[] { new CV("Descripcion", "Albaranes de venta") }));
    Mostrar(db);
  }
}
EOF
mcs -nologo -r:SW.dll -r:StrFileToDB.dll -r:DevExpress.dll -r:System.Data -r:System.Windows.Forms -out:Ejemplo.exe Ejemplo.cs
MONO_IOMAP=all mono Ejemplo.exe
