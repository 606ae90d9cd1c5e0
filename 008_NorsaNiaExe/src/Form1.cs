/*
 * Builds the main ribbon window and, in its constructor, sets up the shared data objects that the
 * ribbon buttons later open. InitSkins runs before InitializeComponent, and InitSkinGallery runs
 * after it. The constructor opens two SQL Server databases from named connection strings and
 * authenticates the user against the second one. If authentication fails, it ends the application;
 * otherwise it builds a connection object, five master objects and one document from table and
 * column descriptions. The click handlers then reuse these private fields, so every field is
 * assigned before the window can take clicks.
 */
using System;
using System.ComponentModel;
using System.Data;
using System.Windows.Forms;

using Microsoft.VisualBasic;
using NorsaNia;
using DevExpress;
using DevExpress.LookAndFeel;
using DevExpress.XtraBars;
using DevExpress.XtraBars.Ribbon;
using DevExpress.Skins.Info;
using DevExpress.Skins;
using DevExpress.UserSkins;
using DevExpress.XtraEditors;
using StrConfig;

namespace NorsaNiaExe;

public partial class Form1
{
    /// <summary>
    /// Shared connection built from both databases and the identity. It is passed to every master
    /// and to the document, and its identity is read again by the permissions dialog.
    /// </summary>
    private __Conexion _Cnx;
    private __Identificacion _Identidad;
    private __Maestro _Familias;
    private __Maestro _Terceros;
    private __Maestro _TiposTerceros;
    private __Maestro _Centros;
    private __Maestro _Articulos;
    private __Documento _DepoCli;

    private BindingList<Person> gridDataList = new BindingList<Person>();

    public Form1()
    {
        // Form1_Load is empty, so this subscription currently adds no behaviour.
        Load += Form1_Load;
        InitSkins();
        InitializeComponent();
        InitSkinGallery();

        // The indexer returns null when a connection-string name is absent from the configuration,
        // and reading ConnectionString on it then throws inside the constructor.
        var dbLegacy = new SW.__DB(SL.__DB.TiposConexion.SqlServer, System.Configuration.ConfigurationManager.ConnectionStrings["MELNOVAN"].ConnectionString, "MELNOVAN");
        var dbAuth = new SW.__DB(SL.__DB.TiposConexion.SqlServer, System.Configuration.ConfigurationManager.ConnectionStrings["StrTrazabilidad"].ConnectionString, "StrTrazabilidad");

        var identityEvdebex = new __Identificacion.EvdebexIdentificacion__OLD
        {
            TablaUsuarios = "S_Usuarios",
            CampoIdUsuario = "",
            CampoUsuario = "Usuario",
            CampoNombreUsuario = "Descripcion",
            CampoPassword = "Password",
            TablaPerfiles = "S_Perfiles",
            CampoIdPerfil = "",
            CampoPerfil = "Perfil",
            CampoNombrePerfil = "Descripcion",
            Usuario = "{Preguntar}",
            Password = ""
        };

        // Authentication runs during construction against dbAuth. EndApp stops the application
        // before any master or document is built.
        _Identidad = new __Identificacion(dbAuth, identityEvdebex);
        if (!_Identidad.Usuario.Autenticado)
            Microsoft.VisualBasic.CompilerServices.ProjectData.EndApp();

        var stdListadosEstructura = NorsaNia.__Listados.__EstructuraDefecto("D_Listados", "UTL", "", "Codigo", "Nombre", "UsuarioCrea", "FechaCrea", "UsuarioAnulacion", "FechaAnulacion", "UsuarioModifica", "FechaModifica", "Observaciones");

        _Cnx = new __Conexion(dbLegacy, _Identidad, dbAuth, null, "", stdListadosEstructura);

        // Each Crear_DD call names a table, an alias, key and name columns, audit columns, an
        // observation column, a flag and a trailing number. That number differs per table (3, 12,
        // 2, 8, 0, 22).
        var familiasEstructura = __Maestro.Crear_DD("TB_FAMILIAS", "F", "", "CODIGO", "NOMBRE", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica",
                                                "UsuarioAnulacion", "FechaAnulacion", "Observacion", true, 3);

        _Familias = new __Maestro(_Cnx, "Familias", familiasEstructura, "FAMILIAS", 300, NorsaNia.__Conexion.BasesDeDatos.Principal);

        var tercerosEstructura = __Maestro.Crear_DD("TB_TERCEROS", "T", "", "COD_TERCERO", "NOMBRE", "Usuario_Alta", "Fecha_Alta", "UsuarioModifica", "FechaModifica",
                                                    "UsuarioAnulacion", "FechaAnulacion", "Observaciones", true, 12);

        _Terceros = new __Maestro(_Cnx, "Terceros", tercerosEstructura, "Terceros", 300, NorsaNia.__Conexion.BasesDeDatos.Principal);

        var tiposTerEstructura = __Maestro.Crear_DD("TB_TIPOS_TERCERO", "TT", "", "COD_TIPO_TERCERO", "DS_TIPO", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica",
                                                "UsuarioAnulacion", "FechaAnulacion", "Observaciones", true, 2);

        _TiposTerceros = new __Maestro(_Cnx, "TiposTerceros", tiposTerEstructura, "Tipos de terceros", 300, NorsaNia.__Conexion.BasesDeDatos.Principal);

        // The key here is three columns given as one comma-separated string. The matching
        // __Maestro call passes 8 where the other masters pass 300.
        var centrosEstructura = __Maestro.Crear_DD("TB_CENTROS", "TC", "", "COD_TIPO,COD_TERCERO,COD_CENTRO", "NOMBRE", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica",
                                                "UsuarioAnulacion", "FechaAnulacion", "Observaciones", true, 8);

        _Centros = new __Maestro(_Cnx, "Centros", centrosEstructura, "Centros", 8, NorsaNia.__Conexion.BasesDeDatos.Principal);

        var artEstructura = __Maestro.Crear_DD("ARTICULOS", "A", "", "COD_ARTICULO", "NOMBRE", "USUARIO_CREA", "FECHA_CREA", "UsuarioModifica", "FechaModifica",
                                           "UsuarioAnulacion", "FechaAnulacion", "Observacion", true, 0);

        _Articulos = new __Maestro(_Cnx, "Articulos", artEstructura, "Artículos", 300, NorsaNia.__Conexion.BasesDeDatos.Principal);

        // Header key description for the deposit document. The modify and annul column names are
        // empty strings.
        var depoCabClave = __Maestro.Crear_DD("TB_DEPO_CAB", "DC", "", "COD_DEPO", "", "Usuario", "Fecha_Crea", "", "", "", "", "Observacion", true, 22);
        // The header links its fields to the TiposTerceros, Terceros and Centros masters, so those
        // objects must already be constructed when this runs.
        var depoCabEst = __Documento.Crear_DCab("FECHA",
                                                _TiposTerceros, "TIPO_TERCERO", _Terceros, "COD_TERCERO", _Centros, "COD_CENTRO", "REF_TERCERO",
                                                "EMPRESA", "DELEGACION", "EJERCICIO", "SERIE", "NUMERO", "STR", "1", "DE");

        var depoLinCampos = "NUM_LINEA,UDS,KGS,COD_ARTICULO,CONCEPTO,DESCRIPCION,ENVASE,NUM_BULTOS,PRECIO,DIVISA,VALOR_DIV,VALOR_EUR,UBICACION,ESTADO,DUA,CODIGO_ADUANA,BRUTO_LIN,TARA_LIN,OBSERVACION,USUARIO,FECHA_CREA";
        // Lines are keyed by COD_DEPO plus NUM_LINEA and link COD_ARTICULO to _Articulos, which
        // therefore has to be built first. depoLinCampos supplies the full column list.
        var depoLinEst = __Documento.__Lineas.Crear_DLin("TB_DEPO_LIN", "DCL", "", "COD_DEPO,NUM_LINEA", "", "COD_DEPO", "NUM_LINEA",
                                                        "NUM_LINEA", "COD_ARTICULO", _Articulos, "CONCEPTO", "DESCRIPCION", "", "PRECIO", "VALOR_DIV",
                                                        "", "", "", "", "", "", "", depoLinCampos, "", "UDS", "KGS", "TIPO_PRECIO", "OBSERVACION");

        _DepoCli = new __Documento(_Cnx, NorsaNia.__Documento.TiposDoc.DepositoCli, "Deposito", depoCabClave, depoCabEst, depoLinEst, "Depósito de clientes");

        DorraLor.__Vinculos.ComprobarEstructura(dbLegacy, "UT_Vinculos");
    }

    public void InitSkins()
    {
        // Skins are enabled and registered, and a default style is set, before InitializeComponent
        // creates the ribbon controls.
        SkinManager.EnableFormSkins();
        BonusSkins.Register();
        UserLookAndFeel.Default.SetSkinStyle("DevExpress Style");
    }

    void InitSkinGallery()
    {
        // rgbiSkins is created inside InitializeComponent, so calling this any earlier would pass
        // null.
        DevExpress.XtraBars.Helpers.SkinHelper.InitSkinGallery(this.rgbiSkins, true);
    }

    private void iNew_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
    {
        // The "New" button opens the Familias maintenance screen, passing this form and an empty
        // string.
        _Familias.WinPantallaMaestro(this, "");
    }

    private void iSave_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
    {
        // The "Save" button does not save anything; it builds the tabbed test form and ignores the
        // returned bool.
        IniciarMaestrosEnTabPage();
        return;
    }

    /// <summary>
    /// Puts Familias controls on tab page 1 and TiposTerceros controls on tab page 2 of a new
    /// XtraForm2. Returns true once the form is shown; any exception is swallowed, and it returns
    /// false without a message.
    /// </summary>
    private bool IniciarMaestrosEnTabPage()
    {
        try
        {

            // ---- test carga dos controles en un tabControl
            var fMaestro = new FMaestro(_Familias);
            // Button B1 is added to the Familias bars before GeneraControles. The submenu Menu1
            // and its button B2 are added afterwards.
            fMaestro.Barras.Crear_BarButtonItem(0, "B1", 0, "B1", null, "");

            // This local variable shadows the class name; it holds the XtraForm2 instance, not
            // this window.
            var Form1 = new XtraForm2();

            fMaestro.GeneraControles(Form1.XtraTabPage1, null, null, null, true);

            DevExpress.XtraBars.BarSubItem MenuFamilia;
            MenuFamilia = fMaestro.Barras.Crear_BarSubItem(0, "Menu1", 0, "Menu1", "");
            fMaestro.Barras.Crear_BarButtonItem(MenuFamilia, "B2", 0, "B2", null, "");

            var fTiposTerceros = new FMaestro(this._TiposTerceros);
            fTiposTerceros.GeneraControles(Form1.XtraTabPage2, null, null, null, true);

            // This form is an MDI container and XtraTabbedMdiManager1 has it as MdiParent, so the
            // child appears as a tab.
            Form1.MdiParent = this;
            Form1.Show();
            return true;
        }
        catch (Exception)
        {
        }

        return false;
    }

    private void iSaveAs_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
    {
        // The button captioned "Docs" opens the deposit document screen.
        _DepoCli.WinPantallaMaestro(this);
    }

    private void iExit_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
    {
        Close();
    }

    private void Form1_Load(object sender, System.EventArgs e)
    {
    }

    /// <summary>
    /// The button captioned "&amp;Seleccion" opens a single-record article picker;
    /// registroSeleccionado is passed by ref.
    /// </summary>
    private void iClose_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
    {
        try
        {
            System.Data.DataTable ArticulosSeleccionados;

            System.Data.DataRow registroSeleccionado = null;

            // Formato campos seleccion
            var camposSeleccionParaVisualizarEnGrid = "{Codigo},{Nombre}";
            // Where
            var condicionWhere = "";
            // Si omitir anulados
            var omitirAnulados = true;
            // The brace-wrapped tokens are passed through literally to the picker.
            var codigosOcultos = "{OmitirAnulados}";
            var campoCodigo = "{CampoCodigo}";
            var multirregistro = false;
            ArticulosSeleccionados = _Articulos.WinPantallaSeleccionar_DT(camposSeleccionParaVisualizarEnGrid,
                                                                           condicionWhere, omitirAnulados,
                                                                           codigosOcultos, campoCodigo,
                                                                           multirregistro, ref registroSeleccionado);
            // A null table shows "No hay selección". Otherwise the row count is shown: one row
            // gives "1 filas seleccionadas".
            if (ArticulosSeleccionados is null) Microsoft.VisualBasic.Interaction.MsgBox("No hay selección", Microsoft.VisualBasic.MsgBoxStyle.OkOnly);
            else
            {
                Microsoft.VisualBasic.Interaction.MsgBox(
            ArticulosSeleccionados.Rows.Count + " filas seleccionadas",
                                                            Microsoft.VisualBasic.MsgBoxStyle.OkOnly);

            }
        }
        catch (Exception ex)
        {
            var tmpEx = ex;
            // Errors are shown by SW.Util.MostrarError instead of leaving the event handler.
            SW.Util.MostrarError(tmpEx);
        }
    }

    private void BBI_MaestroTabPage_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
    {
        // Same action as the "Save" button, with the result likewise ignored.
        IniciarMaestrosEnTabPage();
    }

    private void BBI_FrmMaestro_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
    {
        // Opens the same Familias screen as "New", but without the second argument.
        _Familias.WinPantallaMaestro(this);
    }

    private void iUnderlinedFontStyle_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
    {
        try
        {
            // The button captioned "Underlined" opens a modal permissions dialog built from the
            // identity held by _Cnx.
            var dialogo = new FrmPermisos(_Cnx.Identificacion, "(Maestro)", "(Accion)", 0, "Test");
            dialogo.ShowDialog();

        }
        catch (Exception ex)
        {
            var tmpEx = ex;
            SW.Util.MostrarError(tmpEx);
        }
    }

    private void ribbonControl_Click(object sender, EventArgs e)
    {

    }
}
