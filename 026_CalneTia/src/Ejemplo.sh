#!/usr/bin/env bash
# Example of 026 CalneTia (README): the SNMP agent stand-in (stubs/SnmpAgent) starts on
# 127.0.0.1:1161 with a device name and a temperature; on a fresh inventory file (its password
# typed into the prompt by the example) __SnmpDb's masters get a zone, a network and device SW1
# with its two SNMP values; __Snmp reads them from the agent, the inventory is shown, the
# temperature changes on the agent (a line on its input), a second read shows the change, and
# the agent is stopped. Windows need a display: without one it runs under xvfb-run.
# Run after `dotnet build Enterprise.sln`: bash 026_CalneTia/src/Ejemplo.sh
set -e
[ -n "$DISPLAY" ] || exec xvfb-run -a bash "$0"
cd "$(dirname "$0")/bin/Debug"
rm -f inventario.db
cat > Ejemplo.exe.config <<'EOF'
<?xml version="1.0" encoding="utf-8"?>
<configuration>
  <system.data><DbProviderFactories>
    <add name="SQLite stand-in" invariant="System.Data.SQLite" description="System.Data.SQLite over Mono.Data.Sqlite" type="System.Data.SQLite.SQLiteFactory, System.Data.SQLite" />
  </DbProviderFactories></system.data>
  <appSettings>
    <add key="SQLiteProvider" value="System.Data.SQLite" />
  </appSettings>
</configuration>
EOF
cat > Ejemplo.cs <<'EOF'
using System;
using System.Data;
using System.Windows.Forms;
class Ejemplo {
  const string Nombre = "1.3.6.1.2.1.1.5.0", Temperatura = "1.3.6.1.4.1.9999.1.0";
  static CalneTia.__SnmpDb s;
  static void Mostrar(string tabla, string campos) {
    foreach (DataRow r in s.db.DataTable("SELECT " + campos + " FROM " + tabla).Rows)
      Console.WriteLine("  " + tabla + ": " + string.Join(" | ", r.ItemArray));
  }
  static string[] Leer(string[] antes) {
    var filas = s.Snmps.DataTable().Rows;
    var valores = new string[filas.Count];
    for (int i = 0; i < filas.Count; i++) {
      string d = filas[i]["Empresa"] + "," + filas[i]["Dispositivo"];
      var snmp = new CalneTia.__Snmp(s.Dispositivos.ValorCampo_s(d, "SnmpHost", false), s.Dispositivos.ValorCampo_s(d, "SnmpComunidad", false));
      valores[i] = snmp.SnmpGet(snmp.DimeVersion(Convert.ToInt32(filas[i]["Version"])), filas[i]["OID"].ToString());
      Console.WriteLine("  " + filas[i]["Dispositivo"] + " " + filas[i]["Nombre"] + " (" + filas[i]["OID"] + "): " + valores[i]
        + (antes != null && antes[i] != valores[i] ? "   (antes " + antes[i] + ")" : ""));
    }
    return valores;
  }
  [STAThread]
  static void Main() {
    var agente = System.Diagnostics.Process.Start(new System.Diagnostics.ProcessStartInfo("mono",
      "../../../../stubs/SnmpAgent/bin/Debug/SnmpAgent.exe 1161 public " + Nombre + "=SW-SALA-1 " + Temperatura + "=27")
      { UseShellExecute = false, RedirectStandardInput = true, RedirectStandardOutput = true });
    try {
      Console.WriteLine(agente.StandardOutput.ReadLine());
      var t = new Timer { Interval = 100 };
      t.Tick += (o, e) => {
        foreach (Form f in Application.OpenForms) {
          if (!f.Modal) continue;
          Console.WriteLine("Ventana " + f.GetType().Name + (f.GetType().Name == "XF_Inputbox" ? ": password clave123" : ": cerrada"));
          if (f.GetType().Name == "XF_Inputbox") {
            f.Controls.Find("TRespuesta", true)[0].Text = "clave123";
            ((Button)f.Controls.Find("BAceptar", true)[0]).PerformClick();
          } else f.Close();
          break;
        }
      };
      t.Start();
      s = new CalneTia.__SnmpDb("inventario.db");
      t.Stop();
      s.Empresas.Nuevo(new[] { "Empresa", "Nombre" }, new object[] { "E1", "Carnes del Norte" });
      s.Delegaciones.Nuevo(new[] { "Empresa", "Delegacion", "Nombre" }, new object[] { "E1", "D1", "Matadero" });
      s.Zonas.Nuevo(new[] { "Empresa", "Delegacion", "Zona", "Nombre" }, new object[] { "E1", "D1", "CPD", "Sala de servidores" });
      s.Redes.Nuevo(new[] { "Empresa", "Delegacion", "Red", "Nombre", "Rango" }, new object[] { "E1", "D1", "LAN", "Red local", "127.0.0.0/8" });
      s.Dispositivos.Nuevo(new[] { "Empresa", "Dispositivo", "Nombre", "Delegacion", "Zona", "Red", "SnmpHost", "SnmpComunidad" },
                           new object[] { "E1", "SW1", "Switch de la sala", "D1", "CPD", "LAN", "127.0.0.1:1161", "public" });
      s.Snmps.Nuevo(new[] { "Empresa", "Dispositivo", "Snmp", "Nombre", "Version", "OID" }, new object[] { "E1", "SW1", "NOMBRE", "Nombre", 2, Nombre });
      s.Snmps.Nuevo(new[] { "Empresa", "Dispositivo", "Snmp", "Nombre", "Version", "OID" }, new object[] { "E1", "SW1", "TEMP", "Temperatura", 2, Temperatura });
      Console.WriteLine("Lectura:");
      var valores = Leer(null);
      Console.WriteLine("Inventario:");
      Mostrar("T_Zonas", "Empresa, Delegacion, Zona, Nombre");
      Mostrar("T_Redes", "Empresa, Delegacion, Red, Nombre, Rango");
      Mostrar("T_Dispositivos", "Empresa, Dispositivo, Nombre, Zona, Red, SnmpHost, SnmpComunidad");
      Mostrar("T_SNMP", "Dispositivo, Snmp, Nombre, Version, OID");
      Console.WriteLine("Agente: " + Temperatura + "=31");
      agente.StandardInput.WriteLine(Temperatura + "=31");
      System.Threading.Thread.Sleep(300);
      Console.WriteLine("Segunda lectura:");
      Leer(valores);
    } finally {
      agente.Kill();
      agente.WaitForExit();
      Console.WriteLine("Agente parado");
    }
  }
}
EOF
mcs -nologo -r:CalneTia.dll -r:NorsaNia.dll -r:SW.dll -r:SnmpSharpNet.dll -r:DevExpress.dll -r:System.Data -r:System.Windows.Forms -out:Ejemplo.exe Ejemplo.cs
MONO_IOMAP=all mono Ejemplo.exe
