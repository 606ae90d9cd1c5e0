using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Text.RegularExpressions;
using System.Windows.Forms;
using Xunit;

// The tests share the program's databases, so they run one at a time.
[assembly: CollectionBehavior(DisableTestParallelization = true)]

namespace NorsaNiaExe.Tests;

/// <summary>
/// The program's two databases, fresh for each test on the SQL Server stand-in under the names its
/// .config gives them: Sistema from the shipped schema and start-up rows (user ADMIN / admin), and
/// Empresa1 with the company tables the bench opens: families 001-003, customer types CLI and PRO,
/// articles A001-A004 and A005 voided, deposit document D0001.
/// </summary>
public class Base : IDisposable
{
    public Form1 Programa;

    public Base()
    {
        var sql = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "027_StrTrazabilidad", "src", "Sql");
        var sistema = File.ReadAllText(Path.Combine(sql, "Sistema.sql"));
        var empresa = File.ReadAllText(Path.Combine(sql, "Empresa.sql"));
        foreach (var db in new[] { "Sistema", "Empresa1" }) File.Delete(Path.Combine(SqlServerStandIn.StandInConnection.DataFolder(), db + ".db"));
        Script("Sistema", sistema + File.ReadAllText(Path.Combine(sql, "Sistema.Datos.sql")));
        Script("Empresa1", Tablas(empresa, "TB_FAMILIAS", "TB_TIPOS_TERCERO", "TB_TERCEROS", "TB_CENTROS", "ARTICULOS", "TB_DEPO_CAB", "TB_DEPO_LIN", "UT_ReglasGrid") +
            "INSERT INTO TB_FAMILIAS (Codigo, Nombre) VALUES ('001', 'Vacuno');\nINSERT INTO TB_FAMILIAS (Codigo, Nombre) VALUES ('002', 'Porcino');\n" +
            "INSERT INTO TB_FAMILIAS (Codigo, Nombre) VALUES ('003', 'Ovino');\n" +
            "INSERT INTO TB_TIPOS_TERCERO (COD_TIPO_TERCERO, DS_TIPO) VALUES ('CLI', 'Clientes');\nINSERT INTO TB_TIPOS_TERCERO (COD_TIPO_TERCERO, DS_TIPO) VALUES ('PRO', 'Proveedores');\n" +
            "INSERT INTO ARTICULOS (Cod_Articulo, Nombre) VALUES ('A001', 'Lomo');\nINSERT INTO ARTICULOS (Cod_Articulo, Nombre) VALUES ('A002', 'Solomillo');\n" +
            "INSERT INTO ARTICULOS (Cod_Articulo, Nombre) VALUES ('A003', 'Paletilla');\nINSERT INTO ARTICULOS (Cod_Articulo, Nombre) VALUES ('A004', 'Costilla');\n" +
            "INSERT INTO ARTICULOS (Cod_Articulo, Nombre, FechaAnulacion) VALUES ('A005', 'Papada', GETDATE());\n" +
            "INSERT INTO TB_DEPO_CAB (COD_DEPO, COD_TERCERO, TIPO_TERCERO, Usuario) VALUES ('D0001', 'C001', 'CLI', 'ADMIN');\n");
    }

    /// <summary>The CREATE TABLE statements of the named tables in a schema script.</summary>
    static string Tablas(string esquema, params string[] tablas) =>
        string.Concat(tablas.Select(t => Regex.Match(esquema, "^CREATE TABLE " + t + " \\(.*?^\\);", RegexOptions.Singleline | RegexOptions.Multiline).Value + "\n"));

    /// <summary>Runs a script, one statement per ';' at a line end.</summary>
    static void Script(string db, string texto)
    {
        using var c = new SqlServerStandIn.StandInConnection("server=.;database=" + db);
        c.Open();
        foreach (var s0 in Regex.Split(texto, ";[ \\t]*\\r?\\n"))
        {
            var s = Regex.Replace(s0, "^\\s*--.*$", "", RegexOptions.Multiline).Trim();
            if (s == "") continue;
            using var cmd = c.CreateCommand();
            cmd.CommandText = s;
            cmd.ExecuteNonQuery();
        }
    }

    public static object Campo(object o, string nombre)
    {
        for (var t = o.GetType(); t != null; t = t.BaseType)
        {
            const BindingFlags b = BindingFlags.Instance | BindingFlags.Public | BindingFlags.NonPublic | BindingFlags.DeclaredOnly;
            var p = t.GetProperty(nombre, b);
            if (p != null && p.GetIndexParameters().Length == 0) return p.GetValue(o);
            var f = t.GetField(nombre, b);
            if (f != null) return f.GetValue(o);
        }
        throw new MissingMemberException(o.GetType().Name, nombre);
    }

    /// <summary>Starts the program as Program.Main does, signing in with the answers given, and shows its window.</summary>
    public Form1 Arrancar()
    {
        Programa = new Form1();
        Programa.Show();
        Application.DoEvents();
        return Programa;
    }

    /// <summary>Clicks a ribbon button of the program (its ItemClick handler runs as the designer joined it).</summary>
    public void Pulsar(string boton)
    {
        ((DevExpress.XtraBars.BarItem)Campo(Programa, boton)).PerformClick();
        Application.DoEvents();
    }

    public void Dispose()
    {
        try { Programa?.Dispose(); } catch (Exception) { }
    }
}

/// <summary>
/// Answers the modal windows the program opens, in order: a timer on the UI thread hands each new
/// one to the next answer. A window no answer was left for is noted in Inesperadas and cancelled.
/// </summary>
public sealed class Ventanas : IDisposable
{
    readonly Queue<Action<Form>> respuestas;
    readonly HashSet<Form> vistas = new HashSet<Form>();
    readonly Timer timer = new Timer { Interval = 100 };
    public readonly List<string> Inesperadas = new List<string>();

    public Ventanas(params Action<Form>[] respuestas)
    {
        this.respuestas = new Queue<Action<Form>>(respuestas);
        timer.Tick += (s, e) =>
        {
            foreach (var f in Application.OpenForms.Cast<Form>().ToArray())
            {
                if (!f.Modal || !f.Visible || !vistas.Add(f)) continue;
                if (this.respuestas.Count > 0) this.respuestas.Dequeue()(f);
                else { Inesperadas.Add(Texto(f)); f.DialogResult = DialogResult.Cancel; }
            }
        };
        timer.Start();
    }

    public int Pendientes => respuestas.Count;

    /// <summary>Types into the window's box and accepts it (the sign-in questions).</summary>
    public static Action<Form> Escribir(string texto) => f =>
    {
        Controles(f).OfType<TextBox>().First().Text = texto;
        f.DialogResult = DialogResult.OK;
    };

    /// <summary>Notes the window's text and closes it (a message).</summary>
    public static Action<Form> Leer(List<string> textos) => f => { textos.Add(Texto(f)); f.DialogResult = DialogResult.OK; };

    public static Action<Form>[] Entrar(string usuario, string password) => new[] { Escribir(usuario), Escribir(password) };

    public static IEnumerable<Control> Controles(Control c) => c.Controls.Cast<Control>().SelectMany(h => new[] { h }.Concat(Controles(h)));

    /// <summary>The window's title and texts (Mono's message box keeps its text in a field).</summary>
    public static string Texto(Form f)
    {
        var mensaje = f.GetType().GetField("msgbox_text", BindingFlags.Instance | BindingFlags.NonPublic)?.GetValue(f);
        return string.Join(" | ", new[] { f.Text, mensaje as string }.Concat(Controles(f).Select(c => c.Text)).Where(t => !string.IsNullOrEmpty(t)));
    }

    public void Dispose() => timer.Dispose();
}
