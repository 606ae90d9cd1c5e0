/*
 * Each test drives the program from start-up. A fresh Base rebuilds the databases, and a Ventanas
 * queues answers for the modal windows. Arrancar then shows Form1, whose sign-in prompts the
 * Ventanas timer answers, so the Ventanas must exist before Arrancar runs. Pulsar then clicks
 * ribbon buttons, and the test checks the MDI children, the grid rows and the stored rows. Most
 * tests end by asserting Inesperadas is empty, so any window no answer was queued for fails the
 * test.
 */
using System.Collections.Generic;
using System.Data;
using System.Linq;
using System.Windows.Forms;
using NorsaNia;
using Xunit;

namespace NorsaNiaExe.Tests;

/// <summary>The bench's jobs, each from its start (Form1 as Program.Main makes it) through its ribbon buttons.</summary>
public class TrabajosTests
{
    /// <summary>
    /// Searches every nested control. Single throws unless the container holds exactly one
    /// FMaestro.
    /// </summary>
    static FMaestro Maestro(Control contenedor) => Ventanas.Controles(contenedor).OfType<FMaestro>().Single();

    /// <summary>
    /// The rows the master's grid holds, read through its StrGrid.
    /// </summary>
    static DataTable Lista(FMaestro f) => f.StrGrid.DimeDT();

    /// <summary>
    /// Runs one statement on its own connection and gives the first column of the first row as
    /// text, or null when there is none. Statements that return no rows, such as UPDATE, run here
    /// too, and their result is ignored.
    /// </summary>
    static string Valor(string db, string sql)
    {
        using var c = new SqlServerStandIn.StandInConnection("server=.;database=" + db);
        c.Open();
        using var cmd = c.CreateCommand();
        cmd.CommandText = sql;
        return cmd.ExecuteScalar()?.ToString();
    }

    [Fact]
    public void Entrar_ConUsuarioYPassword()
    {
        using var b = new Base();
        using var v = new Ventanas(Ventanas.Entrar("ADMIN", "admin"));
        var f = b.Arrancar();
        var identidad = (__Identificacion)Base.Campo(f, "_Identidad");
        Assert.True(identidad.Usuario.Autenticado);
        Assert.Equal("ADMIN", identidad.Usuario.Codigo);
        Assert.Empty(v.Inesperadas);
    }

    [Fact]
    public void Entrar_PasswordErroneaAvisaYVuelveAPreguntar()
    {
        using var b = new Base();
        var mensajes = new List<string>();
        // Five answers in order: user, wrong password, the error message noted into mensajes, then
        // the right user and password. Pendientes being 0 shows all five were used.
        using var v = new Ventanas(Ventanas.Escribir("ADMIN"), Ventanas.Escribir("otra"), Ventanas.Leer(mensajes), Ventanas.Escribir("ADMIN"), Ventanas.Escribir("admin"));
        var f = b.Arrancar();
        // Assert.Single fails if the error message appeared more than once.
        Assert.Contains("Usuario o contraseña incorrectos", Assert.Single(mensajes));
        Assert.Equal(0, v.Pendientes);
        Assert.True(((__Identificacion)Base.Campo(f, "_Identidad")).Usuario.Autenticado);
    }

    [Fact]
    public void Maestro_FamiliasEnSuVentana()
    {
        using var b = new Base();
        using var v = new Ventanas(Ventanas.Entrar("ADMIN", "admin"));
        var f = b.Arrancar();
        b.Pulsar("BBI_FrmMaestro");
        // Exactly one MDI child, and it must be the master list.
        var m = Assert.IsType<FMaestro>(Assert.Single(f.MdiChildren));
        Assert.Equal(new[] { "001", "002", "003" }, Lista(m).Rows.Cast<DataRow>().Select(r => r["Codigo"].ToString()));
        // The same window again for New: a master has one list screen.
        b.Pulsar("iNew");
        Assert.Same(m, Assert.Single(f.MdiChildren));
        Assert.Empty(v.Inesperadas);
    }

    [Fact]
    public void Maestro_EditarUnaFamiliaGuardaSuFechaDeCreacion()
    {
        using var b = new Base();
        // Runs before start-up, setting a creation time down to the second, so the check below
        // shows the edit keeps the full value.
        Valor("Empresa1", "UPDATE TB_FAMILIAS SET FechaCrea='2024-03-15 23:16:11' WHERE Codigo='001'");
        // A third answer follows sign-in. The next modal window is cast to FEdicion, the name is
        // changed and the form is accepted.
        using var v = new Ventanas(Ventanas.Entrar("ADMIN", "admin").Append(e =>
        {
            var fe = (FEdicion)e;
            fe.DimeControl("Nombre").Text = "Vacuno mayor";
            fe.StrLayout.PulsarAceptar();
        }).ToArray());
        var f = b.Arrancar();
        b.Pulsar("BBI_FrmMaestro");
        var m = Assert.IsType<FMaestro>(Assert.Single(f.MdiChildren));
        ((DevExpress.XtraBars.BarItem)Base.Campo(m, "TSB_Editar")).PerformClick();
        // The edit window was answered while PerformClick ran, so the change is already stored
        // here.
        Assert.Equal("Vacuno mayor", Valor("Empresa1", "SELECT Nombre FROM TB_FAMILIAS WHERE Codigo='001'"));
        // The edit writes what was changed: the creation date keeps its time.
        Assert.Equal(new System.DateTime(2024, 3, 15, 23, 16, 11), System.DateTime.Parse(Valor("Empresa1", "SELECT FechaCrea FROM TB_FAMILIAS WHERE Codigo='001'")));
        Assert.Empty(v.Inesperadas);
    }

    [Fact]
    public void Maestro_FamiliasYTiposDeTercerosEnTabPages()
    {
        using var b = new Base();
        using var v = new Ventanas(Ventanas.Entrar("ADMIN", "admin"));
        var f = b.Arrancar();
        b.Pulsar("BBI_MaestroTabPage");
        var x = Assert.IsType<XtraForm2>(Assert.Single(f.MdiChildren));
        // Each tab page must hold exactly one master. The families tab lists the three seeded
        // rows.
        var familias = Maestro((Control)Base.Campo(x, "XtraTabPage1"));
        Assert.Equal(3, Lista(familias).Rows.Count);
        var tipos = Maestro((Control)Base.Campo(x, "XtraTabPage2"));
        Assert.Equal(new[] { "CLI", "PRO" }, Lista(tipos).Rows.Cast<DataRow>().Select(r => r["COD_TIPO_TERCERO"].ToString()));
        // Save opens the same pair again, in a window of its own.
        b.Pulsar("iSave");
        // Save adds a second XtraForm2, so both windows are counted.
        Assert.Equal(2, f.MdiChildren.OfType<XtraForm2>().Count());
        Assert.Empty(v.Inesperadas);
    }

    [Fact]
    public void Documentos_DepositoDeClientes()
    {
        using var b = new Base();
        using var v = new Ventanas(Ventanas.Entrar("ADMIN", "admin"));
        var f = b.Arrancar();
        b.Pulsar("iSaveAs");
        var m = Assert.IsType<FMaestro>(Assert.Single(f.MdiChildren));
        Assert.Equal("Depósito de clientes", m.Text);
        // D0001 is the only deposit document seeded, so exactly one row is expected.
        Assert.Equal("D0001", Assert.Single(Lista(m).Rows.Cast<DataRow>())["COD_DEPO"].ToString());
        Assert.Empty(v.Inesperadas);
    }

    [Fact]
    public void Seleccion_DeArticulosSinAnulados()
    {
        using var b = new Base();
        var ofrecidos = new List<string>();
        var mensajes = new List<string>();
        // After sign-in come two answers: the article selection list, then the message reporting
        // the selection.
        using var v = new Ventanas(Ventanas.Entrar("ADMIN", "admin").Concat(new System.Action<Form>[] {
            lista =>
            {
                var grid = Ventanas.Controles(lista).OfType<DevExpress.XtraGrid.GridControl>().First();
                var vista = (DevExpress.XtraGrid.Views.Grid.GridView)grid.MainView;
                for (int i = 0; i < vista.RowCount; i++) ofrecidos.Add(vista.GetRowCellValue(i, "Cod_Articulo").ToString());
                // Row handle 1 is the second offered row, so one row is selected when TSB_Aceptar
                // is clicked.
                vista.FocusedRowHandle = 1;
                ((DevExpress.XtraBars.BarItem)Base.Campo(lista, "TSB_Aceptar")).PerformClick();
            },
            Ventanas.Leer(mensajes) }).ToArray());
        b.Arrancar();
        b.Pulsar("iClose");
        // A005 carries a FechaAnulacion, so only A001 to A004 are offered.
        Assert.Equal(new[] { "A001", "A002", "A003", "A004" }, ofrecidos);
        Assert.Contains("1 filas seleccionadas", Assert.Single(mensajes));
        Assert.Empty(v.Inesperadas);
    }

    [Fact]
    public void Permisos_ConcederAUnUsuario()
    {
        using var b = new Base();
        var usuarios = new List<string>();
        using var v = new Ventanas(Ventanas.Entrar("ADMIN", "admin").Concat(new System.Action<Form>[] {
            dialogo =>
            {
                // The dialog's user grid is read through its field GridUsuarios.
                var vista = (DevExpress.XtraGrid.Views.Grid.GridView)((DevExpress.XtraGrid.GridControl)Base.Campo(dialogo, "GridUsuarios")).MainView;
                for (int i = 0; i < vista.RowCount; i++) usuarios.Add(vista.GetRowCellValue(i, "Usuario").ToString());
                // Focuses the first user, grants through BCondederMas, then closes the dialog
                // directly instead of setting a DialogResult.
                vista.FocusedRowHandle = 0;
                ((Button)Base.Campo(dialogo, "BCondederMas")).PerformClick();
                dialogo.Close();
            } }).ToArray());
        b.Arrancar();
        b.Pulsar("iUnderlinedFontStyle");
        Assert.Equal(new[] { "ADMIN" }, usuarios);
        // Valor returns text, so the count is compared as "1": exactly one granted row for ADMIN
        // with these values and Denegado 0.
        Assert.Equal("1", Valor("Sistema", "SELECT COUNT(*) FROM S_PermisosEntidades WHERE Maestro='(Maestro)' AND Accion='(Accion)' AND Elemento='Test' AND TipoEntidad='U' AND Entidad='ADMIN' AND Denegado=0"));
        Assert.Equal(0, v.Pendientes);
        Assert.Empty(v.Inesperadas);
    }
}
