Namespace StrTrazabilidad
Partial Class FTercerosCentro
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.FrPrincipal = New System.Windows.Forms.GroupBox()
        Me.SL_TipoFamilia = New DevExpress.XtraEditors.SearchLookUpEdit()
        Me.GridView9 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.Label220 = New System.Windows.Forms.Label()
        Me.TAlias = New System.Windows.Forms.TextBox()
        Me.Label113 = New System.Windows.Forms.Label()
        Me.BCodCentro = New System.Windows.Forms.Button()
        Me.TCodCanal = New System.Windows.Forms.TextBox()
        Me.TCodCadena = New System.Windows.Forms.TextBox()
        Me.TCodCentro = New System.Windows.Forms.TextBox()
        Me.BTipoTercero = New System.Windows.Forms.Button()
        Me.TTipoTercero = New System.Windows.Forms.TextBox()
        Me.TNombre = New System.Windows.Forms.TextBox()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.LCodTercero = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LTipoTercero = New System.Windows.Forms.Label()
        Me.BCentroCoste = New System.Windows.Forms.Button()
        Me.TCentroCoste = New System.Windows.Forms.TextBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.SSTab1 = New System.Windows.Forms.TabControl()
        Me.TabDireccion = New System.Windows.Forms.TabPage()
        Me.GrDireccion = New System.Windows.Forms.GroupBox()
        Me.TCentroLogistico = New System.Windows.Forms.TextBox()
        Me.LCentroLogistico = New System.Windows.Forms.Label()
        Me.SL_Idioma = New DevExpress.XtraEditors.SearchLookUpEdit()
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.LIdioma = New System.Windows.Forms.Label()
        Me.TLocalidad = New System.Windows.Forms.TextBox()
        Me.BLocalidad = New System.Windows.Forms.Button()
        Me.BPais = New System.Windows.Forms.Button()
        Me.BProvincia = New System.Windows.Forms.Button()
        Me.tdato_40 = New System.Windows.Forms.TextBox()
        Me.TextBox21 = New System.Windows.Forms.TextBox()
        Me.BRuta = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.TextBox15 = New System.Windows.Forms.TextBox()
        Me.TRuta = New System.Windows.Forms.TextBox()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.FrNuestroCodigo = New System.Windows.Forms.GroupBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.tdato_53 = New System.Windows.Forms.TextBox()
        Me.tdato_52 = New System.Windows.Forms.TextBox()
        Me.tdato_45 = New System.Windows.Forms.TextBox()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.TDato_30 = New System.Windows.Forms.TextBox()
        Me.TPais = New System.Windows.Forms.TextBox()
        Me.TDato_29 = New System.Windows.Forms.TextBox()
        Me.TProvincia = New System.Windows.Forms.TextBox()
        Me.BZonaNielsen = New System.Windows.Forms.Button()
        Me.TDato_28 = New System.Windows.Forms.TextBox()
        Me.TZonaNielsen = New System.Windows.Forms.TextBox()
        Me.BZona = New System.Windows.Forms.Button()
        Me.TSigla = New System.Windows.Forms.TextBox()
        Me.TZona = New System.Windows.Forms.TextBox()
        Me.TDato_25 = New System.Windows.Forms.TextBox()
        Me.TDato_24 = New System.Windows.Forms.TextBox()
        Me.TDato_6 = New System.Windows.Forms.TextBox()
        Me.BEMail_25 = New System.Windows.Forms.Button()
        Me.TDato_60 = New System.Windows.Forms.TextBox()
        Me.BWWW = New System.Windows.Forms.Button()
        Me.TPaisNombre = New System.Windows.Forms.TextBox()
        Me.TDato_8 = New System.Windows.Forms.TextBox()
        Me.TDato_93 = New System.Windows.Forms.TextBox()
        Me.Label94 = New System.Windows.Forms.Label()
        Me.TDato_61 = New System.Windows.Forms.TextBox()
        Me.TDato_62 = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TDato_63 = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TCodPostal = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TProvinciaNombre = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.TabContactos = New System.Windows.Forms.TabPage()
        Me.GrContactosOtros = New System.Windows.Forms.GroupBox()
        Me.LVContactos = New System.Windows.Forms.ListView()
        Me.BCopiar = New System.Windows.Forms.Button()
        Me.BCentroBorrar = New System.Windows.Forms.Button()
        Me.BCentroEditar = New System.Windows.Forms.Button()
        Me.BCentroNuevo = New System.Windows.Forms.Button()
        Me.BCentroLista = New System.Windows.Forms.Button()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.BEMail_19 = New System.Windows.Forms.Button()
        Me.tdato_19 = New System.Windows.Forms.TextBox()
        Me.tdato_20 = New System.Windows.Forms.TextBox()
        Me.tdato_27 = New System.Windows.Forms.TextBox()
        Me.tdato_21 = New System.Windows.Forms.TextBox()
        Me.tdato_22 = New System.Windows.Forms.TextBox()
        Me.tdato_23 = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.BEMail_18 = New System.Windows.Forms.Button()
        Me.tdato_18 = New System.Windows.Forms.TextBox()
        Me.tdato_17 = New System.Windows.Forms.TextBox()
        Me.tdato_26 = New System.Windows.Forms.TextBox()
        Me.tdato_16 = New System.Windows.Forms.TextBox()
        Me.tdato_15 = New System.Windows.Forms.TextBox()
        Me.tdato_14 = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.TabCondiciones = New System.Windows.Forms.TabPage()
        Me.SL_Moneda = New DevExpress.XtraEditors.SearchLookUpEdit()
        Me.GridView6 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.ChPedidoTipoDeposito = New System.Windows.Forms.CheckBox()
        Me.ChFraSimplificada = New System.Windows.Forms.CheckBox()
        Me.GrArtMaquila = New System.Windows.Forms.GroupBox()
        Me.Label111 = New System.Windows.Forms.Label()
        Me.TMaqArtEl = New System.Windows.Forms.TextBox()
        Me.TMaqArtUd = New System.Windows.Forms.TextBox()
        Me.TMaqArtKg = New System.Windows.Forms.TextBox()
        Me.Label108 = New System.Windows.Forms.Label()
        Me.Label109 = New System.Windows.Forms.Label()
        Me.Label110 = New System.Windows.Forms.Label()
        Me.TTarifaLista = New System.Windows.Forms.TextBox()
        Me.Label166 = New System.Windows.Forms.Label()
        Me.BTarifaLista = New System.Windows.Forms.Button()
        Me.LTarifa = New System.Windows.Forms.Label()
        Me.tdato_39 = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.tdato_42 = New System.Windows.Forms.TextBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.TTarifa = New System.Windows.Forms.TextBox()
        Me.LLTarifa = New System.Windows.Forms.Label()
        Me.TFormaPago = New System.Windows.Forms.TextBox()
        Me.BTarifa = New System.Windows.Forms.Button()
        Me.BFormaPago = New System.Windows.Forms.Button()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Frame4 = New System.Windows.Forms.GroupBox()
        Me.tdato_59 = New System.Windows.Forms.TextBox()
        Me.tdato_58 = New System.Windows.Forms.TextBox()
        Me.tdato_57 = New System.Windows.Forms.TextBox()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.TabProveedor = New System.Windows.Forms.TabPage()
        Me.GrHomologacion = New DevExpress.XtraEditors.GroupControl()
        Me.ChHmologacionArtFecha = New DevExpress.XtraEditors.CheckEdit()
        Me.ChHomologacionArtCentro = New DevExpress.XtraEditors.CheckEdit()
        Me.TFechaCadHomologacion = New DevExpress.XtraEditors.ButtonEdit()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.TTecnicoHomologacion = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.TFechaHomologacion = New DevExpress.XtraEditors.ButtonEdit()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.VhHomologacionEnProceso = New DevExpress.XtraEditors.CheckEdit()
        Me.Label106 = New System.Windows.Forms.Label()
        Me.TextBox26 = New System.Windows.Forms.TextBox()
        Me.CoTipoOperacionCompra = New System.Windows.Forms.ComboBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.TextBox22 = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label103 = New System.Windows.Forms.Label()
        Me.TextBox12 = New System.Windows.Forms.TextBox()
        Me.Label102 = New System.Windows.Forms.Label()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.Label101 = New System.Windows.Forms.Label()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.Label99 = New System.Windows.Forms.Label()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.TabCliente = New System.Windows.Forms.TabPage()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPrincipal = New System.Windows.Forms.TabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.BTarifaPVP = New System.Windows.Forms.Button()
        Me.TTarifaPVP = New System.Windows.Forms.TextBox()
        Me.LTarifaPVP = New System.Windows.Forms.Label()
        Me.THoraCarga = New System.Windows.Forms.TextBox()
        Me.LHoraCarga = New System.Windows.Forms.Label()
        Me.Label112 = New System.Windows.Forms.Label()
        Me.SL_LineasCalculadas = New DevExpress.XtraEditors.SearchLookUpEdit()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.Label107 = New System.Windows.Forms.Label()
        Me.TextBox27 = New System.Windows.Forms.TextBox()
        Me.CoTipoOperacionVenta = New System.Windows.Forms.ComboBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.TextBox23 = New System.Windows.Forms.TextBox()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.Label100 = New System.Windows.Forms.Label()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.Label98 = New System.Windows.Forms.Label()
        Me.TTipoFacturacion = New System.Windows.Forms.TextBox()
        Me.tdato_54 = New System.Windows.Forms.TextBox()
        Me.ChDato_1 = New System.Windows.Forms.CheckBox()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.TAgente = New System.Windows.Forms.TextBox()
        Me.BAgente = New System.Windows.Forms.Button()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label91 = New System.Windows.Forms.Label()
        Me.BAgente2 = New System.Windows.Forms.Button()
        Me.TAgente2 = New System.Windows.Forms.TextBox()
        Me.Label92 = New System.Windows.Forms.Label()
        Me.BAgente3 = New System.Windows.Forms.Button()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.TComInterno = New System.Windows.Forms.TextBox()
        Me.TAgente3 = New System.Windows.Forms.TextBox()
        Me.BComInterno = New System.Windows.Forms.Button()
        Me.ChDato_0 = New System.Windows.Forms.CheckBox()
        Me.BTipoFacturacion = New System.Windows.Forms.Button()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Frame3 = New System.Windows.Forms.GroupBox()
        Me.BFmtTarifa = New System.Windows.Forms.Button()
        Me.BFmtFraV = New System.Windows.Forms.Button()
        Me.BFmtAlbVII = New System.Windows.Forms.Button()
        Me.BFmtAlbV = New System.Windows.Forms.Button()
        Me.TFmtTarifa = New System.Windows.Forms.TextBox()
        Me.TFmtFraV = New System.Windows.Forms.TextBox()
        Me.TFmtAlbVII = New System.Windows.Forms.TextBox()
        Me.TFmtAlbV = New System.Windows.Forms.TextBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.TabEdi = New System.Windows.Forms.TabPage()
        Me.FrEdi = New System.Windows.Forms.GroupBox()
        Me.tdato_95 = New System.Windows.Forms.TextBox()
        Me.tdato_94 = New System.Windows.Forms.TextBox()
        Me.Frame6 = New System.Windows.Forms.GroupBox()
        Me.tdato_76 = New System.Windows.Forms.TextBox()
        Me.tdato_64 = New System.Windows.Forms.TextBox()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.Frame5 = New System.Windows.Forms.GroupBox()
        Me.TextBox65 = New System.Windows.Forms.TextBox()
        Me.Label206 = New System.Windows.Forms.Label()
        Me.tdato_75 = New System.Windows.Forms.TextBox()
        Me.tdato_74 = New System.Windows.Forms.TextBox()
        Me.tdato_73 = New System.Windows.Forms.TextBox()
        Me.tdato_72 = New System.Windows.Forms.TextBox()
        Me.tdato_71 = New System.Windows.Forms.TextBox()
        Me.tdato_70 = New System.Windows.Forms.TextBox()
        Me.tdato_65 = New System.Windows.Forms.TextBox()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.tdato_68 = New System.Windows.Forms.TextBox()
        Me.tdato_67 = New System.Windows.Forms.TextBox()
        Me.tdato_66 = New System.Windows.Forms.TextBox()
        Me.tdato_34 = New System.Windows.Forms.TextBox()
        Me.Label96 = New System.Windows.Forms.Label()
        Me.Label95 = New System.Windows.Forms.Label()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.TabInfo = New System.Windows.Forms.TabPage()
        Me.FrInfAdicional = New System.Windows.Forms.GroupBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.TextBox24 = New System.Windows.Forms.TextBox()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.TextBox16 = New System.Windows.Forms.TextBox()
        Me.Label88 = New System.Windows.Forms.Label()
        Me.TextBox45 = New System.Windows.Forms.TextBox()
        Me.Label173 = New System.Windows.Forms.Label()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.TextBox25 = New System.Windows.Forms.TextBox()
        Me.Label105 = New System.Windows.Forms.Label()
        Me.TextBox47 = New System.Windows.Forms.TextBox()
        Me.Label175 = New System.Windows.Forms.Label()
        Me.TextBox46 = New System.Windows.Forms.TextBox()
        Me.Label174 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.TextBox20 = New System.Windows.Forms.TextBox()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.TextBox19 = New System.Windows.Forms.TextBox()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.TextBox18 = New System.Windows.Forms.TextBox()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.TextBox17 = New System.Windows.Forms.TextBox()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.TextBox14 = New System.Windows.Forms.TextBox()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.TextBox13 = New System.Windows.Forms.TextBox()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.tdato_37 = New System.Windows.Forms.TextBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.TabContabilidad = New System.Windows.Forms.TabPage()
        Me.tdato_41 = New System.Windows.Forms.TextBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.TabControl2 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.GroupBox16 = New System.Windows.Forms.GroupBox()
        Me.TCentroCostePro = New System.Windows.Forms.TextBox()
        Me.BCentroCostePro3 = New System.Windows.Forms.Button()
        Me.Label212 = New System.Windows.Forms.Label()
        Me.TCentroCostePro3 = New System.Windows.Forms.TextBox()
        Me.TCentroCostePro2 = New System.Windows.Forms.TextBox()
        Me.BCentroCostePro = New System.Windows.Forms.Button()
        Me.BCentroCostePro2 = New System.Windows.Forms.Button()
        Me.Label213 = New System.Windows.Forms.Label()
        Me.Label214 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.GrAnaliticaCli = New System.Windows.Forms.GroupBox()
        Me.BCentroCoste3 = New System.Windows.Forms.Button()
        Me.Label210 = New System.Windows.Forms.Label()
        Me.TCentroCoste3 = New System.Windows.Forms.TextBox()
        Me.TCentroCoste2 = New System.Windows.Forms.TextBox()
        Me.BCentroCoste2 = New System.Windows.Forms.Button()
        Me.Label211 = New System.Windows.Forms.Label()
        Me.TabObservaciones = New System.Windows.Forms.TabPage()
        Me.XtraTabC_Observaciones = New DevExpress.XtraTab.XtraTabControl()
        Me.XtraTabPageObsPedido = New DevExpress.XtraTab.XtraTabPage()
        Me.TObsPedV = New DevExpress.XtraEditors.MemoEdit()
        Me.XtraTabPageObservaciones = New DevExpress.XtraTab.XtraTabPage()
        Me.TObservaciones = New DevExpress.XtraEditors.MemoEdit()
        Me.XtraTabPageObsPreparacion = New DevExpress.XtraTab.XtraTabPage()
        Me.TObsPrepPedV = New DevExpress.XtraEditors.MemoEdit()
        Me.PanelObsPreparacion = New DevExpress.XtraEditors.PanelControl()
        Me.XtraTabPageObsAlbV = New DevExpress.XtraTab.XtraTabPage()
        Me.TObsAlbV = New DevExpress.XtraEditors.MemoEdit()
        Me.PanelObsAlbV = New DevExpress.XtraEditors.PanelControl()
        Me.BObsAlbV = New System.Windows.Forms.Button()
        Me.XtraTabPageObsFra1 = New DevExpress.XtraTab.XtraTabPage()
        Me.TObsFraV1 = New DevExpress.XtraEditors.MemoEdit()
        Me.PanelObsFra1 = New DevExpress.XtraEditors.PanelControl()
        Me.BObsFraV1 = New System.Windows.Forms.Button()
        Me.XtraTabPageObsFra2 = New DevExpress.XtraTab.XtraTabPage()
        Me.TObsFraV2 = New DevExpress.XtraEditors.MemoEdit()
        Me.PanelObsFra2 = New DevExpress.XtraEditors.PanelControl()
        Me.BObsFraV2 = New System.Windows.Forms.Button()
        Me.TabLog = New System.Windows.Forms.TabPage()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.TextBox60 = New System.Windows.Forms.TextBox()
        Me.TextBox61 = New System.Windows.Forms.TextBox()
        Me.Label201 = New System.Windows.Forms.Label()
        Me.Label202 = New System.Windows.Forms.Label()
        Me.FrAlta = New System.Windows.Forms.GroupBox()
        Me.TDato_3 = New System.Windows.Forms.TextBox()
        Me.TDato_2 = New System.Windows.Forms.TextBox()
        Me.Label97 = New System.Windows.Forms.Label()
        Me.Label104 = New System.Windows.Forms.Label()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.LCampo = New System.Windows.Forms.ToolStripStatusLabel()
        Me.BCancelar = New System.Windows.Forms.Button()
        Me.BAceptar = New System.Windows.Forms.Button()
        Me.FrPrincipal.SuspendLayout()
        CType(Me.SL_TipoFamilia.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SSTab1.SuspendLayout()
        Me.TabDireccion.SuspendLayout()
        Me.GrDireccion.SuspendLayout()
        CType(Me.SL_Idioma.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrNuestroCodigo.SuspendLayout()
        Me.TabContactos.SuspendLayout()
        Me.GrContactosOtros.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.TabCondiciones.SuspendLayout()
        CType(Me.SL_Moneda.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrArtMaquila.SuspendLayout()
        Me.Frame4.SuspendLayout()
        Me.TabProveedor.SuspendLayout()
        CType(Me.GrHomologacion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrHomologacion.SuspendLayout()
        CType(Me.ChHmologacionArtFecha.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChHomologacionArtCentro.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TFechaCadHomologacion.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TTecnicoHomologacion.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TFechaHomologacion.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.VhHomologacionEnProceso.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.TabCliente.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPrincipal.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.SL_LineasCalculadas.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.Frame3.SuspendLayout()
        Me.TabEdi.SuspendLayout()
        Me.FrEdi.SuspendLayout()
        Me.Frame6.SuspendLayout()
        Me.Frame5.SuspendLayout()
        Me.TabInfo.SuspendLayout()
        Me.FrInfAdicional.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.TabContabilidad.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox16.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GrAnaliticaCli.SuspendLayout()
        Me.TabObservaciones.SuspendLayout()
        CType(Me.XtraTabC_Observaciones, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabC_Observaciones.SuspendLayout()
        Me.XtraTabPageObsPedido.SuspendLayout()
        CType(Me.TObsPedV.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPageObservaciones.SuspendLayout()
        CType(Me.TObservaciones.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPageObsPreparacion.SuspendLayout()
        CType(Me.TObsPrepPedV.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelObsPreparacion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPageObsAlbV.SuspendLayout()
        CType(Me.TObsAlbV.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelObsAlbV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelObsAlbV.SuspendLayout()
        Me.XtraTabPageObsFra1.SuspendLayout()
        CType(Me.TObsFraV1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelObsFra1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelObsFra1.SuspendLayout()
        Me.XtraTabPageObsFra2.SuspendLayout()
        CType(Me.TObsFraV2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelObsFra2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelObsFra2.SuspendLayout()
        Me.TabLog.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.FrAlta.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'FrPrincipal
        '
        Me.FrPrincipal.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FrPrincipal.BackColor = System.Drawing.SystemColors.Control
        Me.FrPrincipal.Controls.Add(Me.SL_TipoFamilia)
        Me.FrPrincipal.Controls.Add(Me.Label220)
        Me.FrPrincipal.Controls.Add(Me.TAlias)
        Me.FrPrincipal.Controls.Add(Me.Label113)
        Me.FrPrincipal.Controls.Add(Me.BCodCentro)
        Me.FrPrincipal.Controls.Add(Me.TCodCanal)
        Me.FrPrincipal.Controls.Add(Me.TCodCadena)
        Me.FrPrincipal.Controls.Add(Me.TCodCentro)
        Me.FrPrincipal.Controls.Add(Me.BTipoTercero)
        Me.FrPrincipal.Controls.Add(Me.TTipoTercero)
        Me.FrPrincipal.Controls.Add(Me.TNombre)
        Me.FrPrincipal.Controls.Add(Me.Label93)
        Me.FrPrincipal.Controls.Add(Me.Label38)
        Me.FrPrincipal.Controls.Add(Me.Label58)
        Me.FrPrincipal.Controls.Add(Me.Label40)
        Me.FrPrincipal.Controls.Add(Me.Label3)
        Me.FrPrincipal.Controls.Add(Me.LCodTercero)
        Me.FrPrincipal.Controls.Add(Me.Label1)
        Me.FrPrincipal.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FrPrincipal.Location = New System.Drawing.Point(12, 12)
        Me.FrPrincipal.Name = "FrPrincipal"
        Me.FrPrincipal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrPrincipal.Size = New System.Drawing.Size(581, 97)
        Me.FrPrincipal.TabIndex = 0
        Me.FrPrincipal.TabStop = False
        '
        'SL_TipoFamilia
        '
        Me.SL_TipoFamilia.Location = New System.Drawing.Point(476, 67)
        Me.SL_TipoFamilia.Name = "SL_TipoFamilia"
        Me.SL_TipoFamilia.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.SL_TipoFamilia.Properties.PopupView = Me.GridView9
        Me.SL_TipoFamilia.Size = New System.Drawing.Size(99, 20)
        Me.SL_TipoFamilia.TabIndex = 49
        Me.SL_TipoFamilia.Tag = "C.TipoFamilia"
        '
        'GridView9
        '
        Me.GridView9.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView9.Name = "GridView9"
        Me.GridView9.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView9.OptionsView.ShowGroupPanel = False
        '
        'Label220
        '
        Me.Label220.AutoSize = True
        Me.Label220.BackColor = System.Drawing.Color.Transparent
        Me.Label220.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label220.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label220.Location = New System.Drawing.Point(392, 70)
        Me.Label220.Name = "Label220"
        Me.Label220.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label220.Size = New System.Drawing.Size(75, 13)
        Me.Label220.TabIndex = 48
        Me.Label220.Text = "Tipo de familia"
        '
        'TAlias
        '
        Me.TAlias.AcceptsReturn = True
        Me.TAlias.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TAlias.BackColor = System.Drawing.SystemColors.Window
        Me.TAlias.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TAlias.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TAlias.Location = New System.Drawing.Point(476, 41)
        Me.TAlias.MaxLength = 0
        Me.TAlias.Name = "TAlias"
        Me.TAlias.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TAlias.Size = New System.Drawing.Size(99, 20)
        Me.TAlias.TabIndex = 15
        Me.TAlias.Tag = "C.Alias"
        '
        'Label113
        '
        Me.Label113.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label113.AutoSize = True
        Me.Label113.BackColor = System.Drawing.SystemColors.Control
        Me.Label113.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label113.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label113.Location = New System.Drawing.Point(441, 44)
        Me.Label113.Name = "Label113"
        Me.Label113.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label113.Size = New System.Drawing.Size(29, 13)
        Me.Label113.TabIndex = 14
        Me.Label113.Text = "Alias"
        '
        'BCodCentro
        '
        Me.BCodCentro.BackColor = System.Drawing.SystemColors.Control
        Me.BCodCentro.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCodCentro.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCodCentro.Location = New System.Drawing.Point(542, 14)
        Me.BCodCentro.Name = "BCodCentro"
        Me.BCodCentro.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCodCentro.Size = New System.Drawing.Size(33, 21)
        Me.BCodCentro.TabIndex = 7
        Me.BCodCentro.TabStop = False
        Me.BCodCentro.Text = "..."
        Me.BCodCentro.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BCodCentro.UseVisualStyleBackColor = False
        '
        'TCodCanal
        '
        Me.TCodCanal.AcceptsReturn = True
        Me.TCodCanal.BackColor = System.Drawing.SystemColors.Window
        Me.TCodCanal.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TCodCanal.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TCodCanal.Location = New System.Drawing.Point(263, 67)
        Me.TCodCanal.MaxLength = 0
        Me.TCodCanal.Name = "TCodCanal"
        Me.TCodCanal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TCodCanal.Size = New System.Drawing.Size(75, 20)
        Me.TCodCanal.TabIndex = 13
        Me.TCodCanal.Tag = "C.COD_CANAL"
        '
        'TCodCadena
        '
        Me.TCodCadena.AcceptsReturn = True
        Me.TCodCadena.BackColor = System.Drawing.SystemColors.Window
        Me.TCodCadena.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TCodCadena.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TCodCadena.Location = New System.Drawing.Point(90, 67)
        Me.TCodCadena.MaxLength = 0
        Me.TCodCadena.Name = "TCodCadena"
        Me.TCodCadena.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TCodCadena.Size = New System.Drawing.Size(97, 20)
        Me.TCodCadena.TabIndex = 11
        Me.TCodCadena.Tag = "C.COD_CADENA"
        '
        'TCodCentro
        '
        Me.TCodCentro.AcceptsReturn = True
        Me.TCodCentro.BackColor = System.Drawing.SystemColors.Window
        Me.TCodCentro.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TCodCentro.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TCodCentro.Location = New System.Drawing.Point(476, 15)
        Me.TCodCentro.MaxLength = 0
        Me.TCodCentro.Name = "TCodCentro"
        Me.TCodCentro.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TCodCentro.Size = New System.Drawing.Size(65, 20)
        Me.TCodCentro.TabIndex = 6
        Me.TCodCentro.Tag = "C.COD_CENTRO"
        '
        'BTipoTercero
        '
        Me.BTipoTercero.BackColor = System.Drawing.SystemColors.Control
        Me.BTipoTercero.Cursor = System.Windows.Forms.Cursors.Default
        Me.BTipoTercero.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BTipoTercero.Location = New System.Drawing.Point(340, 14)
        Me.BTipoTercero.Name = "BTipoTercero"
        Me.BTipoTercero.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BTipoTercero.Size = New System.Drawing.Size(33, 21)
        Me.BTipoTercero.TabIndex = 4
        Me.BTipoTercero.TabStop = False
        Me.BTipoTercero.Text = "..."
        Me.BTipoTercero.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BTipoTercero.UseVisualStyleBackColor = False
        '
        'TTipoTercero
        '
        Me.TTipoTercero.AcceptsReturn = True
        Me.TTipoTercero.BackColor = System.Drawing.SystemColors.Window
        Me.TTipoTercero.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TTipoTercero.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TTipoTercero.Location = New System.Drawing.Point(263, 15)
        Me.TTipoTercero.MaxLength = 0
        Me.TTipoTercero.Name = "TTipoTercero"
        Me.TTipoTercero.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TTipoTercero.Size = New System.Drawing.Size(75, 20)
        Me.TTipoTercero.TabIndex = 3
        Me.TTipoTercero.Tag = "C.COD_TIPO"
        '
        'TNombre
        '
        Me.TNombre.AcceptsReturn = True
        Me.TNombre.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TNombre.BackColor = System.Drawing.SystemColors.Window
        Me.TNombre.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TNombre.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TNombre.Location = New System.Drawing.Point(90, 41)
        Me.TNombre.MaxLength = 0
        Me.TNombre.Name = "TNombre"
        Me.TNombre.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TNombre.Size = New System.Drawing.Size(345, 20)
        Me.TNombre.TabIndex = 9
        Me.TNombre.Tag = "C.NOMBRE"
        '
        'Label93
        '
        Me.Label93.AutoSize = True
        Me.Label93.BackColor = System.Drawing.SystemColors.Control
        Me.Label93.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label93.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label93.Location = New System.Drawing.Point(201, 70)
        Me.Label93.Name = "Label93"
        Me.Label93.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label93.Size = New System.Drawing.Size(56, 13)
        Me.Label93.TabIndex = 12
        Me.Label93.Text = "Cod.Canal"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.BackColor = System.Drawing.SystemColors.Control
        Me.Label38.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label38.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label38.Location = New System.Drawing.Point(8, 70)
        Me.Label38.Name = "Label38"
        Me.Label38.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label38.Size = New System.Drawing.Size(66, 13)
        Me.Label38.TabIndex = 10
        Me.Label38.Text = "Cod.Cadena"
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.BackColor = System.Drawing.SystemColors.Control
        Me.Label58.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label58.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label58.Location = New System.Drawing.Point(397, 18)
        Me.Label58.Name = "Label58"
        Me.Label58.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label58.Size = New System.Drawing.Size(73, 13)
        Me.Label58.TabIndex = 5
        Me.Label58.Text = "Código centro"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.BackColor = System.Drawing.SystemColors.Control
        Me.Label40.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label40.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label40.Location = New System.Drawing.Point(193, 18)
        Me.Label40.Name = "Label40"
        Me.Label40.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label40.Size = New System.Drawing.Size(64, 13)
        Me.Label40.TabIndex = 2
        Me.Label40.Text = "Tipo tercero"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label3.Location = New System.Drawing.Point(8, 44)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(44, 13)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Nombre"
        '
        'LCodTercero
        '
        Me.LCodTercero.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LCodTercero.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LCodTercero.Cursor = System.Windows.Forms.Cursors.Default
        Me.LCodTercero.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LCodTercero.Location = New System.Drawing.Point(90, 14)
        Me.LCodTercero.Name = "LCodTercero"
        Me.LCodTercero.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LCodTercero.Size = New System.Drawing.Size(97, 21)
        Me.LCodTercero.TabIndex = 1
        Me.LCodTercero.Tag = "C.COD_TERCERO"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label1.Location = New System.Drawing.Point(8, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(76, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Código tercero"
        '
        'LTipoTercero
        '
        Me.LTipoTercero.AutoSize = True
        Me.LTipoTercero.BackColor = System.Drawing.SystemColors.Control
        Me.LTipoTercero.Cursor = System.Windows.Forms.Cursors.Default
        Me.LTipoTercero.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LTipoTercero.Location = New System.Drawing.Point(27, 116)
        Me.LTipoTercero.Name = "LTipoTercero"
        Me.LTipoTercero.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LTipoTercero.Size = New System.Drawing.Size(22, 13)
        Me.LTipoTercero.TabIndex = 41
        Me.LTipoTercero.Text = "....."
        Me.LTipoTercero.Visible = False
        '
        'BCentroCoste
        '
        Me.BCentroCoste.BackColor = System.Drawing.SystemColors.Control
        Me.BCentroCoste.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCentroCoste.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCentroCoste.Location = New System.Drawing.Point(145, 18)
        Me.BCentroCoste.Name = "BCentroCoste"
        Me.BCentroCoste.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCentroCoste.Size = New System.Drawing.Size(33, 21)
        Me.BCentroCoste.TabIndex = 16
        Me.BCentroCoste.TabStop = False
        Me.BCentroCoste.Text = "..."
        Me.BCentroCoste.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BCentroCoste.UseVisualStyleBackColor = False
        '
        'TCentroCoste
        '
        Me.TCentroCoste.AcceptsReturn = True
        Me.TCentroCoste.BackColor = System.Drawing.SystemColors.Window
        Me.TCentroCoste.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TCentroCoste.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TCentroCoste.Location = New System.Drawing.Point(80, 19)
        Me.TCentroCoste.MaxLength = 0
        Me.TCentroCoste.Name = "TCentroCoste"
        Me.TCentroCoste.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TCentroCoste.Size = New System.Drawing.Size(65, 20)
        Me.TCentroCoste.TabIndex = 15
        Me.TCentroCoste.Tag = "C.CENTRO_COSTE"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.BackColor = System.Drawing.SystemColors.Control
        Me.Label46.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label46.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label46.Location = New System.Drawing.Point(7, 22)
        Me.Label46.Name = "Label46"
        Me.Label46.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label46.Size = New System.Drawing.Size(67, 13)
        Me.Label46.TabIndex = 14
        Me.Label46.Text = "Centro coste"
        '
        'SSTab1
        '
        Me.SSTab1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SSTab1.Controls.Add(Me.TabDireccion)
        Me.SSTab1.Controls.Add(Me.TabContactos)
        Me.SSTab1.Controls.Add(Me.TabCondiciones)
        Me.SSTab1.Controls.Add(Me.TabProveedor)
        Me.SSTab1.Controls.Add(Me.TabCliente)
        Me.SSTab1.Controls.Add(Me.TabInfo)
        Me.SSTab1.Controls.Add(Me.TabContabilidad)
        Me.SSTab1.Controls.Add(Me.TabObservaciones)
        Me.SSTab1.Controls.Add(Me.TabLog)
        Me.SSTab1.ItemSize = New System.Drawing.Size(42, 18)
        Me.SSTab1.Location = New System.Drawing.Point(12, 138)
        Me.SSTab1.Name = "SSTab1"
        Me.SSTab1.SelectedIndex = 0
        Me.SSTab1.Size = New System.Drawing.Size(719, 424)
        Me.SSTab1.TabIndex = 1
        '
        'TabDireccion
        '
        Me.TabDireccion.Controls.Add(Me.GrDireccion)
        Me.TabDireccion.Location = New System.Drawing.Point(4, 22)
        Me.TabDireccion.Name = "TabDireccion"
        Me.TabDireccion.Size = New System.Drawing.Size(711, 398)
        Me.TabDireccion.TabIndex = 5
        Me.TabDireccion.Text = "Dirección"
        Me.TabDireccion.UseVisualStyleBackColor = True
        '
        'GrDireccion
        '
        Me.GrDireccion.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrDireccion.Controls.Add(Me.TCentroLogistico)
        Me.GrDireccion.Controls.Add(Me.LCentroLogistico)
        Me.GrDireccion.Controls.Add(Me.SL_Idioma)
        Me.GrDireccion.Controls.Add(Me.LIdioma)
        Me.GrDireccion.Controls.Add(Me.TLocalidad)
        Me.GrDireccion.Controls.Add(Me.BLocalidad)
        Me.GrDireccion.Controls.Add(Me.BPais)
        Me.GrDireccion.Controls.Add(Me.BProvincia)
        Me.GrDireccion.Controls.Add(Me.tdato_40)
        Me.GrDireccion.Controls.Add(Me.TextBox21)
        Me.GrDireccion.Controls.Add(Me.BRuta)
        Me.GrDireccion.Controls.Add(Me.Label2)
        Me.GrDireccion.Controls.Add(Me.Label42)
        Me.GrDireccion.Controls.Add(Me.Label37)
        Me.GrDireccion.Controls.Add(Me.TextBox15)
        Me.GrDireccion.Controls.Add(Me.TRuta)
        Me.GrDireccion.Controls.Add(Me.Label80)
        Me.GrDireccion.Controls.Add(Me.FrNuestroCodigo)
        Me.GrDireccion.Controls.Add(Me.TDato_30)
        Me.GrDireccion.Controls.Add(Me.TPais)
        Me.GrDireccion.Controls.Add(Me.TDato_29)
        Me.GrDireccion.Controls.Add(Me.TProvincia)
        Me.GrDireccion.Controls.Add(Me.BZonaNielsen)
        Me.GrDireccion.Controls.Add(Me.TDato_28)
        Me.GrDireccion.Controls.Add(Me.TZonaNielsen)
        Me.GrDireccion.Controls.Add(Me.BZona)
        Me.GrDireccion.Controls.Add(Me.TSigla)
        Me.GrDireccion.Controls.Add(Me.TZona)
        Me.GrDireccion.Controls.Add(Me.TDato_25)
        Me.GrDireccion.Controls.Add(Me.TDato_24)
        Me.GrDireccion.Controls.Add(Me.TDato_6)
        Me.GrDireccion.Controls.Add(Me.BEMail_25)
        Me.GrDireccion.Controls.Add(Me.TDato_60)
        Me.GrDireccion.Controls.Add(Me.BWWW)
        Me.GrDireccion.Controls.Add(Me.TPaisNombre)
        Me.GrDireccion.Controls.Add(Me.TDato_8)
        Me.GrDireccion.Controls.Add(Me.TDato_93)
        Me.GrDireccion.Controls.Add(Me.Label94)
        Me.GrDireccion.Controls.Add(Me.TDato_61)
        Me.GrDireccion.Controls.Add(Me.TDato_62)
        Me.GrDireccion.Controls.Add(Me.Label14)
        Me.GrDireccion.Controls.Add(Me.TDato_63)
        Me.GrDireccion.Controls.Add(Me.Label13)
        Me.GrDireccion.Controls.Add(Me.TCodPostal)
        Me.GrDireccion.Controls.Add(Me.Label8)
        Me.GrDireccion.Controls.Add(Me.Label9)
        Me.GrDireccion.Controls.Add(Me.TProvinciaNombre)
        Me.GrDireccion.Controls.Add(Me.Label10)
        Me.GrDireccion.Controls.Add(Me.Label31)
        Me.GrDireccion.Controls.Add(Me.Label11)
        Me.GrDireccion.Controls.Add(Me.Label25)
        Me.GrDireccion.Controls.Add(Me.Label26)
        Me.GrDireccion.Controls.Add(Me.Label30)
        Me.GrDireccion.Controls.Add(Me.Label29)
        Me.GrDireccion.Controls.Add(Me.Label32)
        Me.GrDireccion.Controls.Add(Me.Label7)
        Me.GrDireccion.Controls.Add(Me.Label62)
        Me.GrDireccion.Controls.Add(Me.Label63)
        Me.GrDireccion.Controls.Add(Me.Label64)
        Me.GrDireccion.Controls.Add(Me.Label65)
        Me.GrDireccion.Location = New System.Drawing.Point(3, 3)
        Me.GrDireccion.Name = "GrDireccion"
        Me.GrDireccion.Size = New System.Drawing.Size(704, 392)
        Me.GrDireccion.TabIndex = 0
        Me.GrDireccion.TabStop = False
        Me.GrDireccion.Text = "Dirección principal"
        '
        'TCentroLogistico
        '
        Me.TCentroLogistico.AcceptsReturn = True
        Me.TCentroLogistico.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TCentroLogistico.BackColor = System.Drawing.SystemColors.Window
        Me.TCentroLogistico.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TCentroLogistico.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TCentroLogistico.Location = New System.Drawing.Point(388, 65)
        Me.TCentroLogistico.MaxLength = 0
        Me.TCentroLogistico.Name = "TCentroLogistico"
        Me.TCentroLogistico.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TCentroLogistico.Size = New System.Drawing.Size(310, 20)
        Me.TCentroLogistico.TabIndex = 16
        Me.TCentroLogistico.Tag = "C.CentroLogistico"
        '
        'LCentroLogistico
        '
        Me.LCentroLogistico.AutoSize = True
        Me.LCentroLogistico.BackColor = System.Drawing.Color.Transparent
        Me.LCentroLogistico.Cursor = System.Windows.Forms.Cursors.Default
        Me.LCentroLogistico.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LCentroLogistico.Location = New System.Drawing.Point(303, 68)
        Me.LCentroLogistico.Name = "LCentroLogistico"
        Me.LCentroLogistico.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LCentroLogistico.Size = New System.Drawing.Size(81, 13)
        Me.LCentroLogistico.TabIndex = 15
        Me.LCentroLogistico.Text = "Centro logístico"
        '
        'SL_Idioma
        '
        Me.SL_Idioma.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SL_Idioma.Location = New System.Drawing.Point(388, 128)
        Me.SL_Idioma.Name = "SL_Idioma"
        Me.SL_Idioma.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.SL_Idioma.Properties.PopupView = Me.GridView2
        Me.SL_Idioma.Size = New System.Drawing.Size(309, 20)
        Me.SL_Idioma.TabIndex = 34
        Me.SL_Idioma.Tag = "C.Idioma"
        '
        'GridView2
        '
        Me.GridView2.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView2.Name = "GridView2"
        Me.GridView2.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView2.OptionsView.ShowGroupPanel = False
        '
        'LIdioma
        '
        Me.LIdioma.AutoSize = True
        Me.LIdioma.BackColor = System.Drawing.Color.Transparent
        Me.LIdioma.Cursor = System.Windows.Forms.Cursors.Default
        Me.LIdioma.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LIdioma.Location = New System.Drawing.Point(344, 131)
        Me.LIdioma.Name = "LIdioma"
        Me.LIdioma.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LIdioma.Size = New System.Drawing.Size(38, 13)
        Me.LIdioma.TabIndex = 33
        Me.LIdioma.Text = "Idioma"
        '
        'TLocalidad
        '
        Me.TLocalidad.AcceptsReturn = True
        Me.TLocalidad.BackColor = System.Drawing.SystemColors.Window
        Me.TLocalidad.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TLocalidad.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TLocalidad.Location = New System.Drawing.Point(217, 86)
        Me.TLocalidad.MaxLength = 0
        Me.TLocalidad.Name = "TLocalidad"
        Me.TLocalidad.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TLocalidad.Size = New System.Drawing.Size(80, 20)
        Me.TLocalidad.TabIndex = 22
        Me.TLocalidad.TabStop = False
        Me.TLocalidad.Tag = "C.Localidad"
        '
        'BLocalidad
        '
        Me.BLocalidad.BackColor = System.Drawing.SystemColors.Control
        Me.BLocalidad.Cursor = System.Windows.Forms.Cursors.Default
        Me.BLocalidad.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BLocalidad.Location = New System.Drawing.Point(183, 85)
        Me.BLocalidad.Name = "BLocalidad"
        Me.BLocalidad.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BLocalidad.Size = New System.Drawing.Size(33, 21)
        Me.BLocalidad.TabIndex = 19
        Me.BLocalidad.TabStop = False
        Me.BLocalidad.Text = "..."
        Me.BLocalidad.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BLocalidad.UseVisualStyleBackColor = False
        '
        'BPais
        '
        Me.BPais.BackColor = System.Drawing.SystemColors.Control
        Me.BPais.Cursor = System.Windows.Forms.Cursors.Default
        Me.BPais.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BPais.Location = New System.Drawing.Point(435, 106)
        Me.BPais.Name = "BPais"
        Me.BPais.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BPais.Size = New System.Drawing.Size(33, 21)
        Me.BPais.TabIndex = 31
        Me.BPais.TabStop = False
        Me.BPais.Text = "..."
        Me.BPais.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BPais.UseVisualStyleBackColor = False
        '
        'BProvincia
        '
        Me.BProvincia.BackColor = System.Drawing.SystemColors.Control
        Me.BProvincia.Cursor = System.Windows.Forms.Cursors.Default
        Me.BProvincia.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BProvincia.Location = New System.Drawing.Point(135, 107)
        Me.BProvincia.Name = "BProvincia"
        Me.BProvincia.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BProvincia.Size = New System.Drawing.Size(33, 21)
        Me.BProvincia.TabIndex = 27
        Me.BProvincia.TabStop = False
        Me.BProvincia.Text = "..."
        Me.BProvincia.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BProvincia.UseVisualStyleBackColor = False
        '
        'tdato_40
        '
        Me.tdato_40.AcceptsReturn = True
        Me.tdato_40.BackColor = System.Drawing.SystemColors.Window
        Me.tdato_40.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tdato_40.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tdato_40.Location = New System.Drawing.Point(79, 302)
        Me.tdato_40.MaxLength = 0
        Me.tdato_40.Name = "tdato_40"
        Me.tdato_40.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tdato_40.Size = New System.Drawing.Size(61, 20)
        Me.tdato_40.TabIndex = 47
        Me.tdato_40.Tag = "C.ORDEN_RUTA"
        '
        'TextBox21
        '
        Me.TextBox21.AcceptsReturn = True
        Me.TextBox21.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox21.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBox21.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextBox21.Location = New System.Drawing.Point(580, 194)
        Me.TextBox21.MaxLength = 0
        Me.TextBox21.Name = "TextBox21"
        Me.TextBox21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox21.Size = New System.Drawing.Size(87, 20)
        Me.TextBox21.TabIndex = 36
        Me.TextBox21.Tag = "C.TFNO_MOVIL"
        '
        'BRuta
        '
        Me.BRuta.BackColor = System.Drawing.SystemColors.Control
        Me.BRuta.Cursor = System.Windows.Forms.Cursors.Default
        Me.BRuta.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BRuta.Location = New System.Drawing.Point(141, 275)
        Me.BRuta.Name = "BRuta"
        Me.BRuta.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BRuta.Size = New System.Drawing.Size(33, 21)
        Me.BRuta.TabIndex = 45
        Me.BRuta.TabStop = False
        Me.BRuta.Text = "..."
        Me.BRuta.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BRuta.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label2.Location = New System.Drawing.Point(542, 197)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(32, 13)
        Me.Label2.TabIndex = 35
        Me.Label2.Text = "Móvil"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.BackColor = System.Drawing.Color.Transparent
        Me.Label42.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label42.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label42.Location = New System.Drawing.Point(7, 307)
        Me.Label42.Name = "Label42"
        Me.Label42.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label42.Size = New System.Drawing.Size(57, 13)
        Me.Label42.TabIndex = 46
        Me.Label42.Text = "Orden ruta"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.BackColor = System.Drawing.Color.Transparent
        Me.Label37.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label37.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label37.Location = New System.Drawing.Point(7, 277)
        Me.Label37.Name = "Label37"
        Me.Label37.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label37.Size = New System.Drawing.Size(30, 13)
        Me.Label37.TabIndex = 43
        Me.Label37.Text = "Ruta"
        '
        'TextBox15
        '
        Me.TextBox15.AcceptsReturn = True
        Me.TextBox15.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox15.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBox15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextBox15.Location = New System.Drawing.Point(470, 302)
        Me.TextBox15.MaxLength = 0
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox15.Size = New System.Drawing.Size(154, 20)
        Me.TextBox15.TabIndex = 50
        Me.TextBox15.Tag = "C.APDO_CORREOS"
        '
        'TRuta
        '
        Me.TRuta.AcceptsReturn = True
        Me.TRuta.BackColor = System.Drawing.SystemColors.Window
        Me.TRuta.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TRuta.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TRuta.Location = New System.Drawing.Point(79, 276)
        Me.TRuta.MaxLength = 0
        Me.TRuta.Name = "TRuta"
        Me.TRuta.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TRuta.Size = New System.Drawing.Size(61, 20)
        Me.TRuta.TabIndex = 44
        Me.TRuta.Tag = "C.RUTA"
        '
        'Label80
        '
        Me.Label80.AutoSize = True
        Me.Label80.BackColor = System.Drawing.Color.Transparent
        Me.Label80.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label80.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label80.Location = New System.Drawing.Point(397, 307)
        Me.Label80.Name = "Label80"
        Me.Label80.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label80.Size = New System.Drawing.Size(70, 13)
        Me.Label80.TabIndex = 49
        Me.Label80.Text = "Apdo.correos"
        '
        'FrNuestroCodigo
        '
        Me.FrNuestroCodigo.BackColor = System.Drawing.Color.Transparent
        Me.FrNuestroCodigo.Controls.Add(Me.TextBox3)
        Me.FrNuestroCodigo.Controls.Add(Me.Label81)
        Me.FrNuestroCodigo.Controls.Add(Me.tdato_53)
        Me.FrNuestroCodigo.Controls.Add(Me.tdato_52)
        Me.FrNuestroCodigo.Controls.Add(Me.tdato_45)
        Me.FrNuestroCodigo.Controls.Add(Me.Label55)
        Me.FrNuestroCodigo.Controls.Add(Me.Label54)
        Me.FrNuestroCodigo.Controls.Add(Me.Label47)
        Me.FrNuestroCodigo.ForeColor = System.Drawing.SystemColors.Highlight
        Me.FrNuestroCodigo.Location = New System.Drawing.Point(191, 224)
        Me.FrNuestroCodigo.Name = "FrNuestroCodigo"
        Me.FrNuestroCodigo.RightToLeft = System.Windows.Forms.RightToLeft.No
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
    End Sub

End Class
End Namespace
