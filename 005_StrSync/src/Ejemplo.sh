#!/usr/bin/env bash
# Example of 005 StrSync (README): on two databases of the SQL Server stand-in, EjemploOrigen
# (orders Cab with their lines Lin) and EjemploDestino (the same tables, empty), a definition
# file moves each order with its lines (Traspaso, row by row, in a transaction) through
# ClStrSync.Leer and Ejecutar, then the rows on both sides and the log are shown.
# Run after `dotnet build Enterprise.sln`: bash 005_StrSync/src/Ejemplo.sh
set -e
cd "$(dirname "$0")/bin/Debug"
rm -f data/EjemploOrigen.db data/EjemploDestino.db pedidos.sync.log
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
cat > pedidos.sync <<'EOF'
StrSync
Nombre=Pedidos
Tipo=Traspaso
ConexionOrigen=server=.;database=EjemploOrigen
ConexionDestino=server=.;database=EjemploDestino
UsarTransaccion=1
RegistroARegistro=1
<TABLA>
   TablaOrigen=Cab
   TablaDestino=EjemploDestino..Cab
   SqlOrigen=SELECT * FROM Cab
</TABLA>
<TABLA>
   TablaOrigen=Lin
   TablaDestino=EjemploDestino..Lin
   TablaPadre=Cab
   SqlOrigen=SELECT * FROM Lin WHERE 1=1 {AND_CONDI}
</TABLA>
EOF
cat > Ejemplo.cs <<'EOF'
using System;
class Ejemplo {
  static SW.__DB Db(string nombre) {
    var db = new SW.__DB(SL.__DB.TiposConexion.SqlServer, "server=.;database=" + nombre, nombre);
    db.EjecutarSql("CREATE TABLE Cab (Id int NOT NULL PRIMARY KEY, Cliente varchar(20))", true);
    db.EjecutarSql("CREATE TABLE Lin (Id int NOT NULL, Linea int NOT NULL, Kilos int, PRIMARY KEY (Id, Linea))", true);
    return db;
  }
  static void Mostrar(SW.__DB db) {
    foreach (var t in new[] { "Cab", "Lin" }) {
      var filas = db.DataTable("SELECT * FROM " + t, null, "Table", true).Rows;
      Console.WriteLine(db.Info.Database + " " + t + ": " + filas.Count + " filas");
      foreach (System.Data.DataRow r in filas) Console.WriteLine("  " + string.Join(" | ", r.ItemArray));
    }
  }
  static void Main() {
    var origen = Db("EjemploOrigen"); var destino = Db("EjemploDestino");
    origen.EjecutarSql("INSERT INTO Cab (Id, Cliente) VALUES (1, 'Carnes Uno')", true);
    origen.EjecutarSql("INSERT INTO Cab (Id, Cliente) VALUES (2, 'Carnes Dos')", true);
    origen.EjecutarSql("INSERT INTO Lin (Id, Linea, Kilos) VALUES (1, 1, 120)", true);
    origen.EjecutarSql("INSERT INTO Lin (Id, Linea, Kilos) VALUES (1, 2, 80)", true);
    origen.EjecutarSql("INSERT INTO Lin (Id, Linea, Kilos) VALUES (2, 1, 300)", true);
    var sync = new StrSync.ClStrSync();
    Console.WriteLine("Leer: " + sync.Leer("pedidos.sync"));
    SW.FListaMensajes lista = null; int registros = 0;
    Console.WriteLine("Ejecutar: " + sync.Ejecutar(false, false, ref lista, ref registros) + ", " + registros + " cabeceras");
    Mostrar(origen); Mostrar(destino);
    Console.Write(System.IO.File.ReadAllText(sync.ArchivoLog));
  }
}
EOF
mcs -nologo -r:SW.dll -r:StrSync.dll -r:DevExpress.dll -r:System.Data -r:System.Windows.Forms -out:Ejemplo.exe Ejemplo.cs
MONO_IOMAP=all mono Ejemplo.exe
