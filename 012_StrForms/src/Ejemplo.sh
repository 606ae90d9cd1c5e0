#!/usr/bin/env bash
# Example of 012 StrForms (README): on database EjemploFormularios of the SQL Server stand-in,
# StrForm.ComprobarEstructura makes the FORM_ tables and a table of weighings; the rows of a
# form "Pesaje de lote" for action PESAR are stored (a field filled from a query when the window
# loads, a label shown at level 1 only, the buttons Aceptar, Bloquear and Cerrar) and
# StrForm.FormularioIniciar builds and shows the window from them. A right click on it opens the
# editor (Modificar formulario); Cerrar ends and prints the fields that Aceptar collected.
# Run after `dotnet build Enterprise.sln`: bash 012_StrForms/src/Ejemplo.sh
set -e
cd "$(dirname "$0")/bin/Debug"
rm -f data/EjemploFormularios.db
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
using StrForms;
class Ejemplo {
  static StrForm.__Controles c;
  static int Control(int padre, string tipo, int orden, params string[] propiedades) {
    int id = c.GrabarNuevo(padre, tipo, "", orden);
    for (int i = 0; i < propiedades.Length; i += 2) c.ActualizarPropiedad(id, propiedades[i], propiedades[i + 1]);
    return id;
  }
  static void Evento(int id, string evento, string accion) {
    c.GrabarNuevoEvento(new[] { "IdControl", "Evento", "Valor" }, new object[] { id, evento, accion });
  }
  [STAThread]
  static void Main() {
    var db = new SW.__DB(SL.__DB.TiposConexion.SqlServer, "server=.;database=EjemploFormularios", "EjemploFormularios");
    StrForm.ComprobarEstructura(db);
    db.EjecutarSql("CREATE TABLE Pesadas (Lote varchar(10) NOT NULL PRIMARY KEY, Kilos int)", true);
    db.EjecutarSql("INSERT INTO Pesadas (Lote, Kilos) VALUES ('L1', 500)", true);
    c = new StrForm(db, "PESAJE", "Pesaje de lote", StrForm.Tipos.EditarRegistro, "PESAR", "", 1, "", null).Controles;
    int ventana = Control(0, "FORM", 1, "Text", "Pesaje de lote L1", "Width", "340", "Height", "200");
    Evento(ventana, "Load", "Rellenar");
    Control(ventana, "LABEL", 1, "Text", "Kilos", "Left", "10", "Top", "20");
    int kilos = Control(ventana, "TEXTBOX", 2, "Name", "TKilos", "Left", "110", "Top", "18", "Tag", "Campo:Kilos\nDR1:Kilos");
    int admin = Control(ventana, "LABEL", 3, "Text", "Nivel administrador", "Left", "10", "Top", "50", "Width", "200");
    c.GrabarNuevaPropiedad(new[] { "IdControl", "Propiedad", "Valor", "Condicion" }, new object[] { admin, "Visible", "False", "{Nivel}>1" });
    Evento(Control(ventana, "BUTTON", 4, "Text", "Aceptar", "Left", "10", "Top", "90"), "Click", "Aceptar");
    Evento(Control(ventana, "BUTTON", 5, "Text", "Bloquear", "Left", "95", "Top", "90"), "Click", "Propiedad:" + kilos + ":Enabled:!");
    Evento(Control(ventana, "BUTTON", 6, "Text", "Cerrar", "Left", "180", "Top", "90"), "Click", "Cerrar");
    var form = StrForm.FormularioIniciar(db, "PESAR", new[] { "Nivel:1", "SQL:1:SELECT Lote, Kilos FROM Pesadas WHERE Lote='L1'" }, true, null);
    System.Windows.Forms.Application.Run(form.z_FormGenerado);
    var cambios = form.CamposValores;
    if (cambios != null) for (int i = 0; i <= cambios.GetUpperBound(1); i++) Console.WriteLine("Cambiado: " + cambios[0, i] + " = " + cambios[1, i]);
  }
}
EOF
mcs -nologo -r:SW.dll -r:StrForms.dll -r:DevExpress.dll -r:System.Data -r:System.Windows.Forms -out:Ejemplo.exe Ejemplo.cs
MONO_IOMAP=all mono Ejemplo.exe
