Namespace StrTrazabilidad
Partial Class FTercero
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
        Me.FrPrincipal = New System.Windows.Forms.GroupBox()
        Me.SL_TipoFamilia = New DevExpress.XtraEditors.SearchLookUpEdit()
        Me.GridView9 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.Label220 = New System.Windows.Forms.Label()
        Me.TNifPais = New System.Windows.Forms.TextBox()
        Me.BComprobarCif = New System.Windows.Forms.Button()
        Me.CoSituacion = New System.Windows.Forms.ComboBox()
        Me.BTipoP = New System.Windows.Forms.Button()
        Me.TTipoP = New System.Windows.Forms.TextBox()
        Me.Label146 = New System.Windows.Forms.Label()
        Me.Label97 = New System.Windows.Forms.Label()
        Me.BSector = New System.Windows.Forms.Button()
        Me.TSector = New System.Windows.Forms.TextBox()
        Me.BMercado = New System.Windows.Forms.Button()
        Me.TMercado = New System.Windows.Forms.TextBox()
        Me.TDato_92 = New System.Windows.Forms.TextBox()
        Me.TDato_91 = New System.Windows.Forms.TextBox()
        Me.CoTipoNif = New System.Windows.Forms.ComboBox()
        Me.TNif = New System.Windows.Forms.TextBox()
        Me.TDato_1 = New System.Windows.Forms.TextBox()
        Me.TDato_35 = New System.Windows.Forms.TextBox()
        Me.TDato_56 = New System.Windows.Forms.TextBox()
        Me.BTipoCliente = New System.Windows.Forms.Button()
        Me.TTipoCliente = New System.Windows.Forms.TextBox()
        Me.TDato_0 = New System.Windows.Forms.TextBox()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.LCodTercero = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LComprobarNif = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.FrAlta = New System.Windows.Forms.GroupBox()
        Me.TDato_3 = New System.Windows.Forms.TextBox()
        Me.TDato_2 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TDato_30 = New System.Windows.Forms.TextBox()
        Me.TDato_29 = New System.Windows.Forms.TextBox()
        Me.TDato_28 = New System.Windows.Forms.TextBox()
        Me.TDato_25 = New System.Windows.Forms.TextBox()
        Me.TDato_24 = New System.Windows.Forms.TextBox()
        Me.TPaisNombre = New System.Windows.Forms.TextBox()
        Me.TDato_8 = New System.Windows.Forms.TextBox()
        Me.TDato_93 = New System.Windows.Forms.TextBox()
        Me.BZonaNielsen = New System.Windows.Forms.Button()
        Me.TZonaNielsen = New System.Windows.Forms.TextBox()
        Me.BZona = New System.Windows.Forms.Button()
        Me.TZona = New System.Windows.Forms.TextBox()
        Me.TProvinciaNombre = New System.Windows.Forms.TextBox()
        Me.TDato_7 = New System.Windows.Forms.TextBox()
        Me.TDato_63 = New System.Windows.Forms.TextBox()
        Me.TDato_62 = New System.Windows.Forms.TextBox()
        Me.TDato_61 = New System.Windows.Forms.TextBox()
        Me.TDato_60 = New System.Windows.Forms.TextBox()
        Me.TDato_6 = New System.Windows.Forms.TextBox()
        Me.TSigla = New System.Windows.Forms.TextBox()
        Me.Label94 = New System.Windows.Forms.Label()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.SSTab1 = New System.Windows.Forms.TabControl()
        Me.TabDireccion = New System.Windows.Forms.TabPage()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabDireccionPrincipal = New System.Windows.Forms.TabPage()
        Me.GrDireccion = New System.Windows.Forms.GroupBox()
        Me.SL_Idioma = New DevExpress.XtraEditors.SearchLookUpEdit()
        Me.GridView7 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.LIdioma = New System.Windows.Forms.Label()
        Me.BProvincia = New System.Windows.Forms.Button()
        Me.BPais = New System.Windows.Forms.Button()
        Me.TextBox35 = New System.Windows.Forms.TextBox()
        Me.Label145 = New System.Windows.Forms.Label()
        Me.tdato_40 = New System.Windows.Forms.TextBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.BRuta = New System.Windows.Forms.Button()
        Me.Label98 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.FrNuestroCodigo = New System.Windows.Forms.GroupBox()
        Me.tdato_53 = New System.Windows.Forms.TextBox()
        Me.tdato_52 = New System.Windows.Forms.TextBox()
        Me.tdato_45 = New System.Windows.Forms.TextBox()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.TRuta = New System.Windows.Forms.TextBox()
        Me.TPais = New System.Windows.Forms.TextBox()
        Me.TProvincia = New System.Windows.Forms.TextBox()
        Me.BEMail_25 = New System.Windows.Forms.Button()
        Me.BWWW = New System.Windows.Forms.Button()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.TabDireccion2 = New System.Windows.Forms.TabPage()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.TSigla2 = New System.Windows.Forms.TextBox()
        Me.TextBox28 = New System.Windows.Forms.TextBox()
        Me.TextBox29 = New System.Windows.Forms.TextBox()
        Me.Label170 = New System.Windows.Forms.Label()
        Me.Label171 = New System.Windows.Forms.Label()
        Me.Label161 = New System.Windows.Forms.Label()
        Me.TDir2Nombre = New System.Windows.Forms.TextBox()
        Me.Label139 = New System.Windows.Forms.Label()
        Me.BDir2CodProvincia = New System.Windows.Forms.Button()
        Me.BDir2CodPais = New System.Windows.Forms.Button()
        Me.TDir2CodPais = New System.Windows.Forms.TextBox()
        Me.TDir2CodProvincia = New System.Windows.Forms.TextBox()
        Me.TDir2L1 = New System.Windows.Forms.TextBox()
        Me.TDir2Pais = New System.Windows.Forms.TextBox()
        Me.TDir2Localidad = New System.Windows.Forms.TextBox()
        Me.TDir2L2 = New System.Windows.Forms.TextBox()
        Me.TDir2CdPostal = New System.Windows.Forms.TextBox()
        Me.Label178 = New System.Windows.Forms.Label()
        Me.Label179 = New System.Windows.Forms.Label()
        Me.TDir2Provincia = New System.Windows.Forms.TextBox()
        Me.Label180 = New System.Windows.Forms.Label()
        Me.Label182 = New System.Windows.Forms.Label()
        Me.Label188 = New System.Windows.Forms.Label()
        Me.TabContactos = New System.Windows.Forms.TabPage()
        Me.GrContactosOtros = New System.Windows.Forms.GroupBox()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.SL_CanalEnvioDoc = New DorraLor.StrSearchLookupEdit()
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
        Me.FrameContactoPrincipal = New System.Windows.Forms.GroupBox()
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
        Me.Label200 = New System.Windows.Forms.Label()
        Me.CheckBox8 = New System.Windows.Forms.CheckBox()
        Me.ChMostrarSoloArtTarifa = New System.Windows.Forms.CheckBox()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.ChAlbCRequiereContrato = New System.Windows.Forms.CheckBox()
        Me.ChProGenerico = New System.Windows.Forms.CheckBox()
        Me.Label216 = New System.Windows.Forms.Label()
        Me.TextBox68 = New System.Windows.Forms.TextBox()
        Me.GroupBox15 = New System.Windows.Forms.GroupBox()
        Me.TIdSubclaveIrpf = New System.Windows.Forms.TextBox()
        Me.TIdClaveIrpf = New System.Windows.Forms.TextBox()
        Me.TSubclaveIrpf = New System.Windows.Forms.TextBox()
        Me.TClaveIrpf = New System.Windows.Forms.TextBox()
        Me.TTipoIrpf = New System.Windows.Forms.TextBox()
        Me.Label209 = New System.Windows.Forms.Label()
        Me.tdato_39 = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.TextBox58 = New System.Windows.Forms.TextBox()
        Me.Label199 = New System.Windows.Forms.Label()
        Me.CoTipoOperacionCompra = New System.Windows.Forms.ComboBox()
        Me.TFormaPagoPro = New System.Windows.Forms.TextBox()
        Me.Label196 = New System.Windows.Forms.Label()
        Me.BFormaPagoPro = New System.Windows.Forms.Button()
        Me.TextBox59 = New System.Windows.Forms.TextBox()
        Me.Label197 = New System.Windows.Forms.Label()
        Me.TTarifaPro = New System.Windows.Forms.TextBox()
        Me.BTarifaPro = New System.Windows.Forms.Button()
        Me.LLTarifaPro = New System.Windows.Forms.Label()
        Me.Label184 = New System.Windows.Forms.Label()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.ChAlbVRequiereContrato = New System.Windows.Forms.CheckBox()
        Me.ChCliGenerico = New System.Windows.Forms.CheckBox()
        Me.ChFraSimplificada = New System.Windows.Forms.CheckBox()
        Me.GroupBox14 = New System.Windows.Forms.GroupBox()
        Me.TextBox57 = New System.Windows.Forms.TextBox()
        Me.Label194 = New System.Windows.Forms.Label()
        Me.CoTipoOperacionVenta = New System.Windows.Forms.ComboBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.TTarifa = New System.Windows.Forms.TextBox()
        Me.BTarifa = New System.Windows.Forms.Button()
        Me.TextBox40 = New System.Windows.Forms.TextBox()
        Me.Label151 = New System.Windows.Forms.Label()
        Me.Frame4 = New System.Windows.Forms.GroupBox()
        Me.TextBox43 = New System.Windows.Forms.TextBox()
        Me.Label163 = New System.Windows.Forms.Label()
        Me.TextBox42 = New System.Windows.Forms.TextBox()
        Me.Label162 = New System.Windows.Forms.Label()
        Me.tdato_59 = New System.Windows.Forms.TextBox()
        Me.tdato_58 = New System.Windows.Forms.TextBox()
        Me.tdato_57 = New System.Windows.Forms.TextBox()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.LLTarifa = New System.Windows.Forms.Label()
        Me.TFormaPago = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.BFormaPago = New System.Windows.Forms.Button()
        Me.tdato_42 = New System.Windows.Forms.TextBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.LTarifa = New System.Windows.Forms.Label()
        Me.Label167 = New System.Windows.Forms.Label()
        Me.TAlbCFichaCalidad = New System.Windows.Forms.TextBox()
        Me.BAlbCFichaCalidad = New System.Windows.Forms.Button()
        Me.TTarifaLista = New System.Windows.Forms.TextBox()
        Me.Label166 = New System.Windows.Forms.Label()
        Me.BTarifaLista = New System.Windows.Forms.Button()
        Me.BLiqMatanza = New System.Windows.Forms.Button()
        Me.Label195 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.TabCliente = New System.Windows.Forms.TabPage()
        Me.TabCCliente = New System.Windows.Forms.TabControl()
        Me.TabPrincipal = New System.Windows.Forms.TabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.BTarifaPVP = New System.Windows.Forms.Button()
        Me.TTarifaPVP = New System.Windows.Forms.TextBox()
        Me.LTarifaPVP = New System.Windows.Forms.Label()
        Me.Label219 = New System.Windows.Forms.Label()
        Me.SL_LineasCalculadas = New DevExpress.XtraEditors.SearchLookUpEdit()
        Me.GridView8 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.TextBox69 = New System.Windows.Forms.TextBox()
        Me.Label218 = New System.Windows.Forms.Label()
        Me.TRefContratoAlim = New System.Windows.Forms.TextBox()
        Me.ChTieneContratoAlimentario = New System.Windows.Forms.CheckBox()
        Me.ChRequiereContratoAlimentario = New System.Windows.Forms.CheckBox()
        Me.Label215 = New System.Windows.Forms.Label()
        Me.TextBox67 = New System.Windows.Forms.TextBox()
        Me.ChAplicarTasasInterporc = New System.Windows.Forms.CheckBox()
        Me.TextBox41 = New System.Windows.Forms.TextBox()
        Me.Label172 = New System.Windows.Forms.Label()
        Me.TAgencia = New System.Windows.Forms.TextBox()
        Me.BAgencia = New System.Windows.Forms.Button()
        Me.Label138 = New System.Windows.Forms.Label()
        Me.TextBox44 = New System.Windows.Forms.TextBox()
        Me.Label164 = New System.Windows.Forms.Label()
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
        Me.TabCredito = New System.Windows.Forms.TabPage()
        Me.TImporteAlarma = New System.Windows.Forms.TextBox()
        Me.LImporteAlarma = New System.Windows.Forms.Label()
        Me.GrA3erp = New System.Windows.Forms.GroupBox()
        Me.BNexusRiesgo = New System.Windows.Forms.Button()
        Me.NexusNEnCarteraVencido = New System.Windows.Forms.Label()
        Me.NexusEnCarteraVencido = New System.Windows.Forms.Label()
        Me.NexusNEnCartera = New System.Windows.Forms.Label()
        Me.BNexusEnCartera = New System.Windows.Forms.Button()
        Me.Label207 = New System.Windows.Forms.Label()
        Me.NexusEnCartera = New System.Windows.Forms.Label()
        Me.NexusNRiesgoVencido = New System.Windows.Forms.Label()
        Me.NexusNPteCobroVencido = New System.Windows.Forms.Label()
        Me.NexusNDescontadoVencido = New System.Windows.Forms.Label()
        Me.NexusNPteRecibirVencido = New System.Windows.Forms.Label()
        Me.Label203 = New System.Windows.Forms.Label()
        Me.NexusRiesgoVencido = New System.Windows.Forms.Label()
        Me.NexusPteCobroVencido = New System.Windows.Forms.Label()
        Me.NexusDescontadoVencido = New System.Windows.Forms.Label()
        Me.NexusPteRecibirVencido = New System.Windows.Forms.Label()
        Me.Label198 = New System.Windows.Forms.Label()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.TSB_Nexus = New System.Windows.Forms.ToolStripButton()
        Me.NexusNRiesgo = New System.Windows.Forms.Label()
        Me.NexusNPteCobro = New System.Windows.Forms.Label()
        Me.NexusNDescontado = New System.Windows.Forms.Label()
        Me.NexusNPteRecibir = New System.Windows.Forms.Label()
        Me.Label192 = New System.Windows.Forms.Label()
        Me.NexusRiesgo = New System.Windows.Forms.Label()
        Me.BNexusPteCobro = New System.Windows.Forms.Button()
        Me.Label190 = New System.Windows.Forms.Label()
        Me.NexusPteCobro = New System.Windows.Forms.Label()
        Me.BNexusDescontado = New System.Windows.Forms.Button()
        Me.Label187 = New System.Windows.Forms.Label()
        Me.NexusDescontado = New System.Windows.Forms.Label()
        Me.BNexusPteRecibir = New System.Windows.Forms.Button()
        Me.Label185 = New System.Windows.Forms.Label()
        Me.NexusPteRecibir = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label165 = New System.Windows.Forms.Label()
        Me.Label160 = New System.Windows.Forms.Label()
        Me.LCCImpAsegurado = New System.Windows.Forms.Label()
        Me.TCCImpConcedido = New System.Windows.Forms.TextBox()
        Me.Label159 = New System.Windows.Forms.Label()
        Me.TCCImpSolicitado = New System.Windows.Forms.TextBox()
        Me.Label158 = New System.Windows.Forms.Label()
        Me.Label157 = New System.Windows.Forms.Label()
        Me.TCCCobertura = New System.Windows.Forms.TextBox()
        Me.Label156 = New System.Windows.Forms.Label()
        Me.TCCFechaBaja = New System.Windows.Forms.TextBox()
        Me.Label155 = New System.Windows.Forms.Label()
        Me.TCCFechaAlta = New System.Windows.Forms.TextBox()
        Me.Label154 = New System.Windows.Forms.Label()
        Me.TCCFechaSolicitud = New System.Windows.Forms.TextBox()
        Me.Label153 = New System.Windows.Forms.Label()
        Me.TCCSeguro = New System.Windows.Forms.TextBox()
        Me.Label152 = New System.Windows.Forms.Label()
        Me.TabAlarmas = New System.Windows.Forms.TabPage()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Label169 = New System.Windows.Forms.Label()
        Me.TextBox34 = New System.Windows.Forms.TextBox()
        Me.Label144 = New System.Windows.Forms.Label()
        Me.TextBox33 = New System.Windows.Forms.TextBox()
        Me.Label143 = New System.Windows.Forms.Label()
        Me.TextBox32 = New System.Windows.Forms.TextBox()
        Me.Label142 = New System.Windows.Forms.Label()
        Me.TextBox31 = New System.Windows.Forms.TextBox()
        Me.Label141 = New System.Windows.Forms.Label()
        Me.TextBox30 = New System.Windows.Forms.TextBox()
        Me.Label140 = New System.Windows.Forms.Label()
        Me.TabEdi = New System.Windows.Forms.TabPage()
        Me.FrEdi = New System.Windows.Forms.GroupBox()
        Me.GroupBox13 = New System.Windows.Forms.GroupBox()
        Me.ChCasacion = New System.Windows.Forms.CheckBox()
        Me.TextBox64 = New System.Windows.Forms.TextBox()
        Me.Label205 = New System.Windows.Forms.Label()
        Me.TextBox63 = New System.Windows.Forms.TextBox()
        Me.Label204 = New System.Windows.Forms.Label()
        Me.TextBox62 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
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
        Me.TabObservaciones = New System.Windows.Forms.TabPage()
        Me.XtraTabC_Observaciones = New DevExpress.XtraTab.XtraTabControl()
        Me.XtraTabPageObsPedido = New DevExpress.XtraTab.XtraTabPage()
        Me.TObsPedV = New DevExpress.XtraEditors.MemoEdit()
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
        Me.TabCentros = New System.Windows.Forms.TabPage()
        Me.FrCentros = New System.Windows.Forms.GroupBox()
        Me.GrCentrosDefecto = New System.Windows.Forms.GroupBox()
        Me.Label217 = New System.Windows.Forms.Label()
        Me.TCentroPagos = New System.Windows.Forms.TextBox()
        Me.TCentroPrincipal = New System.Windows.Forms.TextBox()
        Me.LCentroPagos = New System.Windows.Forms.Label()
        Me.LCentroEntregaDefecto = New System.Windows.Forms.Label()
        Me.TCentroEntregaDefecto = New System.Windows.Forms.TextBox()
        Me.BCopiar = New System.Windows.Forms.Button()
        Me.CoCamposCentros = New System.Windows.Forms.ComboBox()
        Me.BCentroBorrar = New System.Windows.Forms.Button()
        Me.BCentroEditar = New System.Windows.Forms.Button()
        Me.BCentroNuevo = New System.Windows.Forms.Button()
        Me.BCentroLista = New System.Windows.Forms.Button()
        Me.LVC = New System.Windows.Forms.ListView()
        Me.TabInfo = New System.Windows.Forms.TabPage()
        Me.FrInfAdicional = New System.Windows.Forms.GroupBox()
        Me.TextBox56 = New System.Windows.Forms.TextBox()
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.Label193 = New System.Windows.Forms.Label()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.TMVBon02 = New System.Windows.Forms.TextBox()
        Me.Label224 = New System.Windows.Forms.Label()
        Me.TMVBon01 = New System.Windows.Forms.TextBox()
        Me.Label223 = New System.Windows.Forms.Label()
        Me.TMVIdTarifa = New System.Windows.Forms.TextBox()
        Me.Label222 = New System.Windows.Forms.Label()
        Me.TMvPlus = New System.Windows.Forms.TextBox()
        Me.Label221 = New System.Windows.Forms.Label()
        Me.BCea = New System.Windows.Forms.Button()
        Me.TextBox55 = New System.Windows.Forms.TextBox()
        Me.Label191 = New System.Windows.Forms.Label()
        Me.BTipoExplotacion = New System.Windows.Forms.Button()
        Me.TTipoExplotacion = New System.Windows.Forms.TextBox()
        Me.Label189 = New System.Windows.Forms.Label()
        Me.TextBox54 = New System.Windows.Forms.TextBox()
        Me.Label186 = New System.Windows.Forms.Label()
        Me.CheckBox7 = New System.Windows.Forms.CheckBox()
        Me.CheckBox6 = New System.Windows.Forms.CheckBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.TextBox51 = New System.Windows.Forms.TextBox()
        Me.Label183 = New System.Windows.Forms.Label()
        Me.TextBox50 = New System.Windows.Forms.TextBox()
        Me.Label181 = New System.Windows.Forms.Label()
        Me.TextBox45 = New System.Windows.Forms.TextBox()
        Me.Label173 = New System.Windows.Forms.Label()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.TextBox66 = New System.Windows.Forms.TextBox()
        Me.Label208 = New System.Windows.Forms.Label()
        Me.TextBox52 = New System.Windows.Forms.TextBox()
        Me.TextBox49 = New System.Windows.Forms.TextBox()
        Me.Label177 = New System.Windows.Forms.Label()
        Me.TextBox48 = New System.Windows.Forms.TextBox()
        Me.Label176 = New System.Windows.Forms.Label()
        Me.TextBox47 = New System.Windows.Forms.TextBox()
        Me.Label175 = New System.Windows.Forms.Label()
        Me.TextBox46 = New System.Windows.Forms.TextBox()
        Me.Label174 = New System.Windows.Forms.Label()
        Me.tdato_87 = New System.Windows.Forms.TextBox()
        Me.tdato_86 = New System.Windows.Forms.TextBox()
        Me.tdato_85 = New System.Windows.Forms.TextBox()
        Me.tdato_84 = New System.Windows.Forms.TextBox()
        Me.tdato_83 = New System.Windows.Forms.TextBox()
        Me.tdato_82 = New System.Windows.Forms.TextBox()
        Me.tdato_81 = New System.Windows.Forms.TextBox()
        Me.tdato_80 = New System.Windows.Forms.TextBox()
        Me.tdato_79 = New System.Windows.Forms.TextBox()
        Me.tdato_78 = New System.Windows.Forms.TextBox()
        Me.tdato_77 = New System.Windows.Forms.TextBox()
        Me.tdato_69 = New System.Windows.Forms.TextBox()
        Me.tdato_37 = New System.Windows.Forms.TextBox()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.Label88 = New System.Windows.Forms.Label()
        Me.Label87 = New System.Windows.Forms.Label()
        Me.Label86 = New System.Windows.Forms.Label()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.TabContabilidad = New System.Windows.Forms.TabPage()
        Me.XtraTabCContabilidad = New DevExpress.XtraTab.XtraTabControl()
        Me.XtraTabPageContabilidadCliente = New DevExpress.XtraTab.XtraTabPage()
        Me.GrAnaliticaCli = New System.Windows.Forms.GroupBox()
        Me.SL_CentroCoste3 = New DevExpress.XtraEditors.SearchLookUpEdit()
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.SL_CentroCoste2 = New DevExpress.XtraEditors.SearchLookUpEdit()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.SL_CentroCoste = New DevExpress.XtraEditors.SearchLookUpEdit()
        Me.SearchLookUpEdit1View = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.Label210 = New System.Windows.Forms.Label()
        Me.Label211 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.BInfoC = New System.Windows.Forms.Button()
        Me.Label99 = New System.Windows.Forms.Label()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.Label100 = New System.Windows.Forms.Label()
        Me.Label101 = New System.Windows.Forms.Label()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.Label102 = New System.Windows.Forms.Label()
        Me.Label103 = New System.Windows.Forms.Label()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.Label104 = New System.Windows.Forms.Label()
        Me.Label105 = New System.Windows.Forms.Label()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.Label106 = New System.Windows.Forms.Label()
        Me.Label107 = New System.Windows.Forms.Label()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.Label108 = New System.Windows.Forms.Label()
        Me.Label109 = New System.Windows.Forms.Label()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.Label110 = New System.Windows.Forms.Label()
        Me.Label111 = New System.Windows.Forms.Label()
        Me.Label112 = New System.Windows.Forms.Label()
        Me.Label113 = New System.Windows.Forms.Label()
        Me.Label114 = New System.Windows.Forms.Label()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.Label115 = New System.Windows.Forms.Label()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Label116 = New System.Windows.Forms.Label()
        Me.TextBox12 = New System.Windows.Forms.TextBox()
        Me.LCuentaCompras = New System.Windows.Forms.Label()
        Me.TextBox13 = New System.Windows.Forms.TextBox()
        Me.LCuentaVentas = New System.Windows.Forms.Label()
        Me.XtraTabPageContabilidadProveedor = New DevExpress.XtraTab.XtraTabPage()
        Me.GroupBox16 = New System.Windows.Forms.GroupBox()
        Me.SL_CentroCostePro3 = New DevExpress.XtraEditors.SearchLookUpEdit()
        Me.GridView3 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.SL_CentroCostePro2 = New DevExpress.XtraEditors.SearchLookUpEdit()
        Me.GridView4 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.SL_CentroCostePro = New DevExpress.XtraEditors.SearchLookUpEdit()
        Me.GridView5 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.Label212 = New System.Windows.Forms.Label()
        Me.Label213 = New System.Windows.Forms.Label()
        Me.Label214 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.BInfoP = New System.Windows.Forms.Button()
        Me.Label117 = New System.Windows.Forms.Label()
        Me.TextBox14 = New System.Windows.Forms.TextBox()
        Me.Label118 = New System.Windows.Forms.Label()
        Me.Label119 = New System.Windows.Forms.Label()
        Me.TextBox15 = New System.Windows.Forms.TextBox()
        Me.Label120 = New System.Windows.Forms.Label()
        Me.Label121 = New System.Windows.Forms.Label()
        Me.TextBox16 = New System.Windows.Forms.TextBox()
        Me.Label122 = New System.Windows.Forms.Label()
        Me.Label123 = New System.Windows.Forms.Label()
        Me.TextBox17 = New System.Windows.Forms.TextBox()
        Me.Label124 = New System.Windows.Forms.Label()
        Me.Label125 = New System.Windows.Forms.Label()
        Me.Label126 = New System.Windows.Forms.Label()
        Me.Label127 = New System.Windows.Forms.Label()
        Me.TextBox18 = New System.Windows.Forms.TextBox()
        Me.Label128 = New System.Windows.Forms.Label()
        Me.TextBox20 = New System.Windows.Forms.TextBox()
        Me.Label129 = New System.Windows.Forms.Label()
        Me.TextBox21 = New System.Windows.Forms.TextBox()
        Me.Label130 = New System.Windows.Forms.Label()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.tdato_41 = New System.Windows.Forms.TextBox()
        Me.TabArticulos = New System.Windows.Forms.TabPage()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.ChSoloSusArticulos = New System.Windows.Forms.CheckBox()
        Me.BArticulosLista = New System.Windows.Forms.Button()
        Me.BArticulosCopiar = New System.Windows.Forms.Button()
        Me.BArticulosBorrar = New System.Windows.Forms.Button()
        Me.BArticulosEditar = New System.Windows.Forms.Button()
        Me.BArticulosNuevo = New System.Windows.Forms.Button()
        Me.LVArticulos = New System.Windows.Forms.ListView()
        Me.TabIntrastat = New System.Windows.Forms.TabPage()
        Me.Label137 = New System.Windows.Forms.Label()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.TextBox27 = New System.Windows.Forms.TextBox()
        Me.Label136 = New System.Windows.Forms.Label()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.TextBox26 = New System.Windows.Forms.TextBox()
        Me.Label135 = New System.Windows.Forms.Label()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.TextBox25 = New System.Windows.Forms.TextBox()
        Me.Label134 = New System.Windows.Forms.Label()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.TextBox24 = New System.Windows.Forms.TextBox()
        Me.Label133 = New System.Windows.Forms.Label()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.TextBox23 = New System.Windows.Forms.TextBox()
        Me.Label132 = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.TextBox22 = New System.Windows.Forms.TextBox()
        Me.Label131 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.TextBox19 = New System.Windows.Forms.TextBox()
        Me.TabDomBanc = New System.Windows.Forms.TabPage()
        Me.PanelDomiciliaciones = New DevExpress.XtraEditors.PanelControl()
        Me.Label168 = New System.Windows.Forms.Label()
        Me.TIban = New System.Windows.Forms.TextBox()
        Me.LComprobacionOk = New System.Windows.Forms.Label()
        Me.Label150 = New System.Windows.Forms.Label()
        Me.TextBox39 = New System.Windows.Forms.TextBox()
        Me.Label149 = New System.Windows.Forms.Label()
        Me.TextBox38 = New System.Windows.Forms.TextBox()
        Me.Label148 = New System.Windows.Forms.Label()
        Me.TextBox37 = New System.Windows.Forms.TextBox()
        Me.Label147 = New System.Windows.Forms.Label()
        Me.TextBox36 = New System.Windows.Forms.TextBox()
        Me.BDomPago = New System.Windows.Forms.Button()
        Me.TabObservacion = New System.Windows.Forms.TabPage()
        Me.TObservaciones = New System.Windows.Forms.TextBox()
        Me.TabLog = New System.Windows.Forms.TabPage()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.TextBox60 = New System.Windows.Forms.TextBox()
        Me.TextBox61 = New System.Windows.Forms.TextBox()
        Me.Label201 = New System.Windows.Forms.Label()
        Me.Label202 = New System.Windows.Forms.Label()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.LCampo = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.BVinculos = New System.Windows.Forms.Button()
        Me.BCancelar = New System.Windows.Forms.Button()
        Me.BAceptar = New System.Windows.Forms.Button()
        Me.FrPrincipal.SuspendLayout()
        CType(Me.SL_TipoFamilia.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrAlta.SuspendLayout()
        Me.SSTab1.SuspendLayout()
        Me.TabDireccion.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabDireccionPrincipal.SuspendLayout()
        Me.GrDireccion.SuspendLayout()
        CType(Me.SL_Idioma.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrNuestroCodigo.SuspendLayout()
        Me.TabDireccion2.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.TabContactos.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.FrameContactoPrincipal.SuspendLayout()
        Me.TabCondiciones.SuspendLayout()
        CType(Me.SL_Moneda.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox15.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.Frame4.SuspendLayout()
        Me.TabCliente.SuspendLayout()
        Me.TabCCliente.SuspendLayout()
        Me.TabPrincipal.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.SL_LineasCalculadas.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.Frame3.SuspendLayout()
        Me.TabCredito.SuspendLayout()
        Me.GrA3erp.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.TabAlarmas.SuspendLayout()
        Me.TabEdi.SuspendLayout()
        Me.FrEdi.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        Me.Frame6.SuspendLayout()
        Me.Frame5.SuspendLayout()
        Me.TabObservaciones.SuspendLayout()
        CType(Me.XtraTabC_Observaciones, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabC_Observaciones.SuspendLayout()
        Me.XtraTabPageObsPedido.SuspendLayout()
        CType(Me.TObsPedV.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.TabCentros.SuspendLayout()
        Me.FrCentros.SuspendLayout()
        Me.GrCentrosDefecto.SuspendLayout()
        Me.TabInfo.SuspendLayout()
        Me.FrInfAdicional.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.TabContabilidad.SuspendLayout()
        CType(Me.XtraTabCContabilidad, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabCContabilidad.SuspendLayout()
        Me.XtraTabPageContabilidadCliente.SuspendLayout()
        Me.GrAnaliticaCli.SuspendLayout()
        CType(Me.SL_CentroCoste3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SL_CentroCoste2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SL_CentroCoste.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SearchLookUpEdit1View, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.XtraTabPageContabilidadProveedor.SuspendLayout()
        Me.GroupBox16.SuspendLayout()
        CType(Me.SL_CentroCostePro3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SL_CentroCostePro2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SL_CentroCostePro.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        Me.TabArticulos.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.TabIntrastat.SuspendLayout()
        Me.TabDomBanc.SuspendLayout()
        CType(Me.PanelDomiciliaciones, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabObservacion.SuspendLayout()
        Me.TabLog.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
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
        Me.FrPrincipal.Controls.Add(Me.TNifPais)
        Me.FrPrincipal.Controls.Add(Me.BComprobarCif)
        Me.FrPrincipal.Controls.Add(Me.CoSituacion)
        Me.FrPrincipal.Controls.Add(Me.BTipoP)
        Me.FrPrincipal.Controls.Add(Me.TTipoP)
        Me.FrPrincipal.Controls.Add(Me.Label146)
        Me.FrPrincipal.Controls.Add(Me.Label97)
        Me.FrPrincipal.Controls.Add(Me.BSector)
        Me.FrPrincipal.Controls.Add(Me.TSector)
        Me.FrPrincipal.Controls.Add(Me.BMercado)
        Me.FrPrincipal.Controls.Add(Me.TMercado)
        Me.FrPrincipal.Controls.Add(Me.TDato_92)
        Me.FrPrincipal.Controls.Add(Me.TDato_91)
        Me.FrPrincipal.Controls.Add(Me.CoTipoNif)
        Me.FrPrincipal.Controls.Add(Me.TNif)
        Me.FrPrincipal.Controls.Add(Me.TDato_1)
        Me.FrPrincipal.Controls.Add(Me.TDato_35)
        Me.FrPrincipal.Controls.Add(Me.TDato_56)
        Me.FrPrincipal.Controls.Add(Me.BTipoCliente)
        Me.FrPrincipal.Controls.Add(Me.TTipoCliente)
        Me.FrPrincipal.Controls.Add(Me.TDato_0)
        Me.FrPrincipal.Controls.Add(Me.Label93)
        Me.FrPrincipal.Controls.Add(Me.Label38)
        Me.FrPrincipal.Controls.Add(Me.Label58)
        Me.FrPrincipal.Controls.Add(Me.Label49)
        Me.FrPrincipal.Controls.Add(Me.Label48)
        Me.FrPrincipal.Controls.Add(Me.Label40)
        Me.FrPrincipal.Controls.Add(Me.Label12)
        Me.FrPrincipal.Controls.Add(Me.Label2)
        Me.FrPrincipal.Controls.Add(Me.Label3)
        Me.FrPrincipal.Controls.Add(Me.LCodTercero)
        Me.FrPrincipal.Controls.Add(Me.Label1)
        Me.FrPrincipal.Controls.Add(Me.LComprobarNif)
        Me.FrPrincipal.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FrPrincipal.Location = New System.Drawing.Point(4, 2)
        Me.FrPrincipal.Name = "FrPrincipal"
        Me.FrPrincipal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrPrincipal.Size = New System.Drawing.Size(757, 162)
        Me.FrPrincipal.TabIndex = 0
        Me.FrPrincipal.TabStop = False
        '
        'SL_TipoFamilia
        '
        Me.SL_TipoFamilia.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SL_TipoFamilia.Location = New System.Drawing.Point(452, 100)
        Me.SL_TipoFamilia.Name = "SL_TipoFamilia"
        Me.SL_TipoFamilia.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.SL_TipoFamilia.Properties.PopupView = Me.GridView9
        Me.SL_TipoFamilia.Size = New System.Drawing.Size(297, 20)
        Me.SL_TipoFamilia.TabIndex = 47
        Me.SL_TipoFamilia.Tag = "T.TipoFamilia"
        Me.SL_TipoFamilia.ToolTip = "El tipo de familia permite restringir los artículos asociados al tercero"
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
        Me.Label220.Location = New System.Drawing.Point(373, 103)
        Me.Label220.Name = "Label220"
        Me.Label220.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label220.Size = New System.Drawing.Size(75, 13)
        Me.Label220.TabIndex = 46
        Me.Label220.Text = "Tipo de familia"
        '
        'TNifPais
        '
        Me.TNifPais.AcceptsReturn = True
        Me.TNifPais.BackColor = System.Drawing.SystemColors.Window
        Me.TNifPais.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TNifPais.Enabled = False
        Me.TNifPais.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TNifPais.Location = New System.Drawing.Point(134, 99)
        Me.TNifPais.MaxLength = 0
        Me.TNifPais.Name = "TNifPais"
        Me.TNifPais.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TNifPais.Size = New System.Drawing.Size(39, 20)
        Me.TNifPais.TabIndex = 35
        Me.TNifPais.Tag = "T.NIF_PAIS"
        '
        'BComprobarCif
        '
        Me.BComprobarCif.BackColor = System.Drawing.SystemColors.Control
        Me.BComprobarCif.Cursor = System.Windows.Forms.Cursors.Default
        Me.BComprobarCif.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BComprobarCif.Location = New System.Drawing.Point(269, 99)
        Me.BComprobarCif.Name = "BComprobarCif"
        Me.BComprobarCif.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BComprobarCif.Size = New System.Drawing.Size(33, 21)
        Me.BComprobarCif.TabIndex = 34
        Me.BComprobarCif.TabStop = False
        Me.BComprobarCif.Text = "..."
        Me.BComprobarCif.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BComprobarCif.UseVisualStyleBackColor = False
        '
        'CoSituacion
        '
        Me.CoSituacion.BackColor = System.Drawing.SystemColors.Window
        Me.CoSituacion.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoSituacion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoSituacion.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoSituacion.Location = New System.Drawing.Point(552, 13)
        Me.CoSituacion.Name = "CoSituacion"
        Me.CoSituacion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoSituacion.Size = New System.Drawing.Size(88, 21)
        Me.CoSituacion.TabIndex = 30
        '
        'BTipoP
        '
        Me.BTipoP.BackColor = System.Drawing.SystemColors.Control
        Me.BTipoP.Cursor = System.Windows.Forms.Cursors.Default
        Me.BTipoP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BTipoP.Location = New System.Drawing.Point(447, 15)
        Me.BTipoP.Name = "BTipoP"
        Me.BTipoP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BTipoP.Size = New System.Drawing.Size(33, 21)
        Me.BTipoP.TabIndex = 29
        Me.BTipoP.TabStop = False
        Me.BTipoP.Text = "..."
        Me.BTipoP.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BTipoP.UseVisualStyleBackColor = False
        '
        'TTipoP
        '
        Me.TTipoP.AcceptsReturn = True
        Me.TTipoP.BackColor = System.Drawing.SystemColors.Window
        Me.TTipoP.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TTipoP.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TTipoP.Location = New System.Drawing.Point(406, 15)
        Me.TTipoP.MaxLength = 0
        Me.TTipoP.Name = "TTipoP"
        Me.TTipoP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TTipoP.Size = New System.Drawing.Size(41, 20)
        Me.TTipoP.TabIndex = 28
        Me.TTipoP.Tag = "T.COD_TIPO_P"
        '
        'Label146
        '
        Me.Label146.AutoSize = True
        Me.Label146.BackColor = System.Drawing.SystemColors.Control
        Me.Label146.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label146.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label146.Location = New System.Drawing.Point(325, 18)
        Me.Label146.Name = "Label146"
        Me.Label146.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label146.Size = New System.Drawing.Size(79, 13)
        Me.Label146.TabIndex = 27
        Me.Label146.Text = "Tipo proveedor"
        '
        'Label97
        '
        Me.Label97.AutoSize = True
        Me.Label97.BackColor = System.Drawing.SystemColors.Control
        Me.Label97.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label97.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label97.Location = New System.Drawing.Point(8, 60)
        Me.Label97.Name = "Label97"
        Me.Label97.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label97.Size = New System.Drawing.Size(65, 13)
        Me.Label97.TabIndex = 7
        Me.Label97.Text = "Otro nombre"
        '
        'BSector
        '
        Me.BSector.BackColor = System.Drawing.SystemColors.Control
        Me.BSector.Cursor = System.Windows.Forms.Cursors.Default
        Me.BSector.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BSector.Location = New System.Drawing.Point(609, 135)
        Me.BSector.Name = "BSector"
        Me.BSector.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BSector.Size = New System.Drawing.Size(33, 21)
        Me.BSector.TabIndex = 26
        Me.BSector.TabStop = False
        Me.BSector.Text = "..."
        Me.BSector.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BSector.UseVisualStyleBackColor = False
        '
        'TSector
        '
        Me.TSector.AcceptsReturn = True
        Me.TSector.BackColor = System.Drawing.SystemColors.Window
        Me.TSector.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TSector.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TSector.Location = New System.Drawing.Point(568, 135)
        Me.TSector.MaxLength = 0
        Me.TSector.Name = "TSector"
        Me.TSector.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TSector.Size = New System.Drawing.Size(41, 20)
        Me.TSector.TabIndex = 25
        Me.TSector.Tag = "T.SECTOR"
        '
        'BMercado
        '
        Me.BMercado.BackColor = System.Drawing.SystemColors.Control
        Me.BMercado.Cursor = System.Windows.Forms.Cursors.Default
        Me.BMercado.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BMercado.Location = New System.Drawing.Point(495, 135)
        Me.BMercado.Name = "BMercado"
        Me.BMercado.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BMercado.Size = New System.Drawing.Size(33, 21)
        Me.BMercado.TabIndex = 23
        Me.BMercado.TabStop = False
        Me.BMercado.Text = "..."
        Me.BMercado.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BMercado.UseVisualStyleBackColor = False
        '
        'TMercado
        '
        Me.TMercado.AcceptsReturn = True
        Me.TMercado.BackColor = System.Drawing.SystemColors.Window
        Me.TMercado.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TMercado.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TMercado.Location = New System.Drawing.Point(452, 136)
        Me.TMercado.MaxLength = 0
        Me.TMercado.Name = "TMercado"
        Me.TMercado.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TMercado.Size = New System.Drawing.Size(43, 20)
        Me.TMercado.TabIndex = 19
        Me.TMercado.Tag = "T.MERCADO"
        '
        'TDato_92
        '
        Me.TDato_92.AcceptsReturn = True
        Me.TDato_92.BackColor = System.Drawing.SystemColors.Window
        Me.TDato_92.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDato_92.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDato_92.Location = New System.Drawing.Point(196, 137)
        Me.TDato_92.MaxLength = 0
        Me.TDato_92.Name = "TDato_92"
        Me.TDato_92.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TDato_92.Size = New System.Drawing.Size(61, 20)
        Me.TDato_92.TabIndex = 17
        Me.TDato_92.Tag = "T.COD_CANAL"
        '
        'TDato_91
        '
        Me.TDato_91.AcceptsReturn = True
        Me.TDato_91.BackColor = System.Drawing.SystemColors.Window
        Me.TDato_91.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDato_91.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDato_91.Location = New System.Drawing.Point(76, 136)
        Me.TDato_91.MaxLength = 0
        Me.TDato_91.Name = "TDato_91"
        Me.TDato_91.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TDato_91.Size = New System.Drawing.Size(61, 20)
        Me.TDato_91.TabIndex = 15
        Me.TDato_91.Tag = "T.COD_CADENA"
        '
        'CoTipoNif
        '
        Me.CoTipoNif.BackColor = System.Drawing.SystemColors.Window
        Me.CoTipoNif.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoTipoNif.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoTipoNif.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoTipoNif.Location = New System.Drawing.Point(76, 99)
        Me.CoTipoNif.Name = "CoTipoNif"
        Me.CoTipoNif.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoTipoNif.Size = New System.Drawing.Size(53, 21)
        Me.CoTipoNif.TabIndex = 12
        '
        'TNif
        '
        Me.TNif.AcceptsReturn = True
        Me.TNif.BackColor = System.Drawing.SystemColors.Window
        Me.TNif.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TNif.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TNif.Location = New System.Drawing.Point(174, 99)
        Me.TNif.MaxLength = 0
        Me.TNif.Name = "TNif"
        Me.TNif.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TNif.Size = New System.Drawing.Size(94, 20)
        Me.TNif.TabIndex = 13
        Me.TNif.Tag = "T.NIF"
        '
        'TDato_1
        '
        Me.TDato_1.AcceptsReturn = True
        Me.TDato_1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TDato_1.BackColor = System.Drawing.SystemColors.Window
        Me.TDato_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDato_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDato_1.Location = New System.Drawing.Point(76, 78)
        Me.TDato_1.MaxLength = 0
        Me.TDato_1.Name = "TDato_1"
        Me.TDato_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TDato_1.Size = New System.Drawing.Size(675, 20)
        Me.TDato_1.TabIndex = 10
        Me.TDato_1.Tag = "T.RAZON_SOCIAL"
        '
        'TDato_35
        '
        Me.TDato_35.AcceptsReturn = True
        Me.TDato_35.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TDato_35.BackColor = System.Drawing.SystemColors.Window
        Me.TDato_35.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDato_35.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDato_35.Location = New System.Drawing.Point(76, 57)
        Me.TDato_35.MaxLength = 0
        Me.TDato_35.Name = "TDato_35"
        Me.TDato_35.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TDato_35.Size = New System.Drawing.Size(675, 20)
        Me.TDato_35.TabIndex = 8
        Me.TDato_35.Tag = "T.OTRO_NOMBRE"
        '
        'TDato_56
        '
        Me.TDato_56.AcceptsReturn = True
        Me.TDato_56.BackColor = System.Drawing.SystemColors.Window
        Me.TDato_56.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDato_56.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDato_56.Location = New System.Drawing.Point(646, 13)
        Me.TDato_56.MaxLength = 0
        Me.TDato_56.Name = "TDato_56"
        Me.TDato_56.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TDato_56.Size = New System.Drawing.Size(41, 20)
        Me.TDato_56.TabIndex = 21
        Me.TDato_56.Tag = "T.SITUACION"
        Me.TDato_56.Visible = False
        '
        'BTipoCliente
        '
        Me.BTipoCliente.BackColor = System.Drawing.SystemColors.Control
        Me.BTipoCliente.Cursor = System.Windows.Forms.Cursors.Default
        Me.BTipoCliente.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BTipoCliente.Location = New System.Drawing.Point(290, 15)
        Me.BTipoCliente.Name = "BTipoCliente"
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
        Me.InitializeComponentPart5()
        Me.InitializeComponentPart6()
        Me.InitializeComponentPart7()
        Me.InitializeComponentPart8()
    End Sub

End Class
End Namespace
