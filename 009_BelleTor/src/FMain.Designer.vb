Partial Class FMain
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FMain))
        Dim ListViewItem1 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"1234", "P01", "Pedro", "22,34", "07/03/2011"}, -1)
        Dim ListViewItem2 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"3323", "D34", "Daniel", "34,21", ""}, -1)
        Dim ListViewItem3 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"1785", "D02", "David", "034,56", "01/04/2011"}, -1)
        Me.BEmailAuto = New System.Windows.Forms.Button()
        Me.BConversorValores = New System.Windows.Forms.Button()
        Me.BEmail = New System.Windows.Forms.Button()
        Me.PictBorde = New System.Windows.Forms.PictureBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabDB = New System.Windows.Forms.TabPage()
        Me.GrDB = New System.Windows.Forms.GroupBox()
        Me.TabControl2 = New System.Windows.Forms.TabControl()
        Me.TabEsquema = New System.Windows.Forms.TabPage()
        Me.StrSearchLookupEdit1 = New DorraLor.StrSearchLookupEdit()
        Me.LVersionSql = New System.Windows.Forms.Label()
        Me.GrObjetos = New System.Windows.Forms.GroupBox()
        Me.BBuscarColumna = New System.Windows.Forms.Button()
        Me.BBuscarTabla = New System.Windows.Forms.Button()
        Me.ChIncluirPropietario = New System.Windows.Forms.CheckBox()
        Me.ChIncluirBaseDatos = New System.Windows.Forms.CheckBox()
        Me.CoVistas = New System.Windows.Forms.ComboBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.CoTablas = New System.Windows.Forms.ComboBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.GrEsquema = New System.Windows.Forms.GroupBox()
        Me.LRestriccion5 = New System.Windows.Forms.Label()
        Me.LRestriccion4 = New System.Windows.Forms.Label()
        Me.LRestriccion3 = New System.Windows.Forms.Label()
        Me.LRestriccion2 = New System.Windows.Forms.Label()
        Me.CoEsquemaRestriccion5 = New System.Windows.Forms.ComboBox()
        Me.CoEsquemaRestriccion4 = New System.Windows.Forms.ComboBox()
        Me.CoEsquemaRestriccion3 = New System.Windows.Forms.ComboBox()
        Me.CoEsquemaRestriccion2 = New System.Windows.Forms.ComboBox()
        Me.CoEsquemaRestriccion1 = New System.Windows.Forms.ComboBox()
        Me.LRestriccion1 = New System.Windows.Forms.Label()
        Me.CoEsquemaColeccion = New System.Windows.Forms.ComboBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.BObtenerEsquema = New System.Windows.Forms.Button()
        Me.TabEjecutar = New System.Windows.Forms.TabPage()
        Me.TEjecutarSql = New System.Windows.Forms.TextBox()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.TSB_MostrarDatos = New System.Windows.Forms.ToolStripButton()
        Me.TSB_MostrarBI = New System.Windows.Forms.ToolStripButton()
        Me.TSB_MostrarRegistro = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Seleccion = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_EjecutarSql = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Transaccion_B = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Transaccion_R = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Transaccion_C = New System.Windows.Forms.ToolStripButton()
        Me.TabUtilidades = New System.Windows.Forms.TabPage()
        Me.BCompararBBDD = New DevExpress.XtraEditors.SimpleButton()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.BAccessReparar = New System.Windows.Forms.Button()
        Me.BAccessCompactar = New System.Windows.Forms.Button()
        Me.GrXML = New System.Windows.Forms.GroupBox()
        Me.BImportarXML = New System.Windows.Forms.Button()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.BInstruccionSql = New System.Windows.Forms.Button()
        Me.BInsertarDesdeExcel = New System.Windows.Forms.Button()
        Me.BAplicarFomatoDatos = New System.Windows.Forms.Button()
        Me.BBorrarTablas = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.BLinksDefinir = New System.Windows.Forms.Button()
        Me.BLinksCargar = New System.Windows.Forms.Button()
        Me.TabDiccionario = New System.Windows.Forms.TabPage()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.BDiccionarioAplicar = New System.Windows.Forms.Button()
        Me.BRutaDiccionario = New System.Windows.Forms.Button()
        Me.TRutaDiccionario = New System.Windows.Forms.TextBox()
        Me.BDiccionarioComprobar = New System.Windows.Forms.Button()
        Me.BDiccionario = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.LPool = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.LInfoConexion = New System.Windows.Forms.Label()
        Me.BSeleccionarConexion = New System.Windows.Forms.Button()
        Me.TabInfo = New System.Windows.Forms.TabPage()
        Me.BGenerarPDF = New System.Windows.Forms.Button()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.BImpresoraPredeterminar = New System.Windows.Forms.Button()
        Me.CoImpresoras = New System.Windows.Forms.ComboBox()
        Me.LBits = New System.Windows.Forms.Label()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.BActividadIniciar = New System.Windows.Forms.Button()
        Me.LInfoActividad = New System.Windows.Forms.Label()
        Me.BProcesos = New System.Windows.Forms.Button()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.LConexionInternet = New System.Windows.Forms.Label()
        Me.GrSistema = New System.Windows.Forms.GroupBox()
        Me.TFechaActual = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TWindowsInfoVersionPrograma = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TWindowsInfoRutaPrograma = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TUltimaFecha = New System.Windows.Forms.TextBox()
        Me.TSeparadorDecimal = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TWindowsInfoArchivosRutaEnsambladoStrLib = New System.Windows.Forms.TextBox()
        Me.TInfoEquipo = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TInfoClaveEquipo = New System.Windows.Forms.TextBox()
        Me.GrInfoEntorno = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TInfoEntornoCarpetaDatosUsuarioConVersion = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TInfoEntornoCarpetaWindows = New System.Windows.Forms.TextBox()
        Me.TInfoEntornoCarpetaDatosUsuarioSinVersion = New System.Windows.Forms.TextBox()
        Me.TInfoEntornoCarpetaDatosUsuarioRaiz = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TInfoEntornoCarpetaRaizDatosPrograma = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TInfoEntornoCarpetaDatosUsuarioLocal = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TInfoEntornoCarpetaDocumentos = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TInfoEntornoCarpetaDatosPrograma = New System.Windows.Forms.TextBox()
        Me.TInfoEntornoCarpetaSistema = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TabEmail = New System.Windows.Forms.TabPage()
        Me.TabAplicaciones = New System.Windows.Forms.TabPage()
        Me.BEan = New System.Windows.Forms.Button()
        Me.BCapturarImagenControl = New System.Windows.Forms.Button()
        Me.MarqueeBC = New DevExpress.XtraEditors.MarqueeProgressBarControl()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.BServicios = New System.Windows.Forms.Button()
        Me.LJustificar = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.BPreguntarValores = New System.Windows.Forms.Button()
        Me.BSeleccionBotones = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.BOperaciones = New System.Windows.Forms.Button()
        Me.LOperaciones = New System.Windows.Forms.Label()
        Me.TOperaciones = New System.Windows.Forms.TextBox()
        Me.LLOperaciones = New System.Windows.Forms.Label()
        Me.BSquare = New System.Windows.Forms.Button()
        Me.ButtonEdit1 = New DevExpress.XtraEditors.ButtonEdit()
        Me.BSnap = New System.Windows.Forms.Button()
        Me.BVisorPdf = New System.Windows.Forms.Button()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.BEjecutarShell = New System.Windows.Forms.Button()
        Me.BEjecutarNet = New System.Windows.Forms.Button()
        Me.BEjecutarArchivo = New System.Windows.Forms.Button()
        Me.BEjecutar = New System.Windows.Forms.Button()
        Me.TEjecutar = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.GrAppSistema = New System.Windows.Forms.GroupBox()
        Me.BPuertosSerie = New System.Windows.Forms.Button()
        Me.BBloquearWindows = New System.Windows.Forms.Button()
        Me.BApagar = New System.Windows.Forms.Button()
        Me.LEvalua = New System.Windows.Forms.Label()
        Me.TEvalua = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.BNavegador = New System.Windows.Forms.Button()
        Me.BCalculadora = New System.Windows.Forms.Button()
        Me.TabSql = New System.Windows.Forms.TabPage()
        Me.GrSqlDescomponer = New System.Windows.Forms.GroupBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.TSqlOrden = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.TSqlAgrupacion = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.TSqlCondicion = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.TSqlTablas = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TSqlCampos = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TSqlDescomponer = New System.Windows.Forms.TextBox()
        Me.TabPageTestControles = New System.Windows.Forms.TabPage()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton()
        Me.BCargarImagenesStr = New System.Windows.Forms.Button()
        Me.BHash = New System.Windows.Forms.Button()
        Me.TabControl3 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.LVentana = New System.Windows.Forms.Label()
        Me.BVentana = New System.Windows.Forms.Button()
        Me.BMFecha = New System.Windows.Forms.Button()
        Me.TMFecha = New System.Windows.Forms.MaskedTextBox()
        Me.GroupBox13 = New System.Windows.Forms.GroupBox()
        Me.LInputBoxTexto = New System.Windows.Forms.TextBox()
        Me.BInputBoxFecha = New System.Windows.Forms.Button()
        Me.BInputBoxNumero = New System.Windows.Forms.Button()
        Me.BInputBoxTexto = New System.Windows.Forms.Button()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.TFecha = New System.Windows.Forms.TextBox()
        Me.BFecha = New System.Windows.Forms.Button()
        Me.TabControles = New System.Windows.Forms.TabPage()
        Me.TabControl4 = New System.Windows.Forms.TabControl()
        Me.TabVarios = New System.Windows.Forms.TabPage()
        Me.BTextoEntreTexto = New System.Windows.Forms.Button()
        Me.TSufijo = New System.Windows.Forms.TextBox()
        Me.TPrefijo = New System.Windows.Forms.TextBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.TCadenaTexto = New System.Windows.Forms.TextBox()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.BSituarCombo = New System.Windows.Forms.Button()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.TabLv = New System.Windows.Forms.TabPage()
        Me.BLeerLayout = New System.Windows.Forms.Button()
        Me.BGuardarLayout = New System.Windows.Forms.Button()
        Me.BLvBajar = New System.Windows.Forms.Button()
        Me.BLvSubir = New System.Windows.Forms.Button()
        Me.BLvCopiar = New System.Windows.Forms.Button()
        Me.LV = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.BLvSeleccion = New System.Windows.Forms.Button()
        Me.GrNumeroEnLetra = New System.Windows.Forms.GroupBox()
        Me.LNumeroALetra = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.TNumeroDecimales = New System.Windows.Forms.TextBox()
        Me.CoIdioma = New System.Windows.Forms.ComboBox()
        Me.TNumeroALetra = New System.Windows.Forms.TextBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.BTest_SW_DaraMensaje = New System.Windows.Forms.Button()
        Me.TabTcpIp = New System.Windows.Forms.TabPage()
        Me.TabCTCP = New System.Windows.Forms.TabControl()
        Me.TabConexionTecpIp = New System.Windows.Forms.TabPage()
        Me.TConexionTcpContenido = New System.Windows.Forms.TextBox()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.LConexionTcpInfo = New System.Windows.Forms.Label()
        Me.BConexionTcpCerrar = New System.Windows.Forms.Button()
        Me.TConexionTcpArchivo = New System.Windows.Forms.TextBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.BConexionTcpAbrir = New System.Windows.Forms.Button()
        Me.TConexionTcpPuerto = New System.Windows.Forms.TextBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.TConexionTcpIp = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.TabClienteTcpIp = New System.Windows.Forms.TabPage()
        Me.TClienteTcpDatosRespuesta = New System.Windows.Forms.TextBox()
        Me.TClienteTcpDatosLog = New System.Windows.Forms.TextBox()
        Me.TClienteTcpDatosEnvio = New System.Windows.Forms.TextBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.TClienteTcpSegundos = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.BClienteTcpConectar = New System.Windows.Forms.Button()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.BClienteTcpAyuda = New System.Windows.Forms.Button()
        Me.TClienteTcpPuerto = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.TClienteTcpIp = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.LClienteRespuesta = New System.Windows.Forms.Label()
        Me.TabAgenteTcpIp = New System.Windows.Forms.TabPage()
        Me.TAgenteContenido = New System.Windows.Forms.TextBox()
        Me.GrAgenteEscucha = New System.Windows.Forms.GroupBox()
        Me.ChEco = New System.Windows.Forms.CheckBox()
        Me.TAgenteTcpRespuesta = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.LTimerAgente = New System.Windows.Forms.Label()
        Me.BAgenteDetener = New System.Windows.Forms.Button()
        Me.TAgenteArchivo = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.BAgenteEscuchar = New System.Windows.Forms.Button()
        Me.TAgentePuerto = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.TAgenteIp = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.LinksMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AcercaDeDalteTixToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TestToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BPrueba = New System.Windows.Forms.Button()
        Me.TimerActividad = New System.Windows.Forms.Timer(Me.components)
        Me.TimerCapturarVentana = New System.Windows.Forms.Timer(Me.components)
        CType(Me.PictBorde, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabDB.SuspendLayout()
        Me.GrDB.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.TabEsquema.SuspendLayout()
        Me.GrObjetos.SuspendLayout()
        Me.GrEsquema.SuspendLayout()
        Me.TabEjecutar.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.TabUtilidades.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.GrXML.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.TabDiccionario.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TabInfo.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GrSistema.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GrInfoEntorno.SuspendLayout()
        Me.TabEmail.SuspendLayout()
        Me.TabAplicaciones.SuspendLayout()
        CType(Me.MarqueeBC.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ButtonEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        Me.GrAppSistema.SuspendLayout()
        Me.TabSql.SuspendLayout()
        Me.GrSqlDescomponer.SuspendLayout()
        Me.TabPageTestControles.SuspendLayout()
        Me.TabControl3.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        Me.TabControles.SuspendLayout()
        Me.TabControl4.SuspendLayout()
        Me.TabVarios.SuspendLayout()
        Me.TabLv.SuspendLayout()
        Me.GrNumeroEnLetra.SuspendLayout()
        Me.TabTcpIp.SuspendLayout()
        Me.TabCTCP.SuspendLayout()
        Me.TabConexionTecpIp.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.TabClienteTcpIp.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.TabAgenteTcpIp.SuspendLayout()
        Me.GrAgenteEscucha.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'BEmailAuto
        '
        Me.BEmailAuto.Location = New System.Drawing.Point(23, 70)
        Me.BEmailAuto.Name = "BEmailAuto"
        Me.BEmailAuto.Size = New System.Drawing.Size(168, 32)
        Me.BEmailAuto.TabIndex = 0
        Me.BEmailAuto.Text = "Envío automático de emails"
        Me.BEmailAuto.UseVisualStyleBackColor = True
        '
        'BConversorValores
        '
        Me.BConversorValores.Location = New System.Drawing.Point(18, 85)
        Me.BConversorValores.Name = "BConversorValores"
        Me.BConversorValores.Size = New System.Drawing.Size(131, 32)
        Me.BConversorValores.TabIndex = 1
        Me.BConversorValores.Text = "Conversión de valores"
        Me.BConversorValores.UseVisualStyleBackColor = True
        '
        'BEmail
        '
        Me.BEmail.Location = New System.Drawing.Point(23, 21)
        Me.BEmail.Name = "BEmail"
        Me.BEmail.Size = New System.Drawing.Size(168, 32)
        Me.BEmail.TabIndex = 2
        Me.BEmail.Text = "Enviar email"
        Me.BEmail.UseVisualStyleBackColor = True
        '
        'PictBorde
        '
        Me.PictBorde.Dock = System.Windows.Forms.DockStyle.Left
        Me.PictBorde.Location = New System.Drawing.Point(0, 24)
        Me.PictBorde.Name = "PictBorde"
        Me.PictBorde.Size = New System.Drawing.Size(74, 565)
        Me.PictBorde.TabIndex = 17
        Me.PictBorde.TabStop = False
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabDB)
        Me.TabControl1.Controls.Add(Me.TabInfo)
        Me.TabControl1.Controls.Add(Me.TabEmail)
        Me.TabControl1.Controls.Add(Me.TabAplicaciones)
        Me.TabControl1.Controls.Add(Me.TabSql)
        Me.TabControl1.Controls.Add(Me.TabPageTestControles)
        Me.TabControl1.Controls.Add(Me.TabTcpIp)
        Me.TabControl1.Location = New System.Drawing.Point(80, 31)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(763, 546)
        Me.TabControl1.TabIndex = 18
        '
        'TabDB
        '
        Me.TabDB.Controls.Add(Me.GrDB)
        Me.TabDB.Controls.Add(Me.GroupBox2)
        Me.TabDB.Location = New System.Drawing.Point(4, 22)
        Me.TabDB.Name = "TabDB"
        Me.TabDB.Size = New System.Drawing.Size(755, 520)
        Me.TabDB.TabIndex = 4
        Me.TabDB.Text = "Bases de datos"
        Me.TabDB.UseVisualStyleBackColor = True
        '
        'GrDB
        '
        Me.GrDB.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.GrDB.Controls.Add(Me.TabControl2)
        Me.GrDB.Location = New System.Drawing.Point(3, 66)
        Me.GrDB.Name = "GrDB"
        Me.GrDB.Size = New System.Drawing.Size(749, 451)
        Me.GrDB.TabIndex = 20
        Me.GrDB.TabStop = False
        Me.GrDB.Visible = False
        '
        'TabControl2
        '
        Me.TabControl2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.TabControl2.Controls.Add(Me.TabEsquema)
        Me.TabControl2.Controls.Add(Me.TabEjecutar)
        Me.TabControl2.Controls.Add(Me.TabUtilidades)
        Me.TabControl2.Controls.Add(Me.TabDiccionario)
        Me.TabControl2.Location = New System.Drawing.Point(6, 13)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(737, 424)
        Me.TabControl2.TabIndex = 19
        '
        'TabEsquema
        '
        Me.TabEsquema.Controls.Add(Me.StrSearchLookupEdit1)
        Me.TabEsquema.Controls.Add(Me.LVersionSql)
        Me.TabEsquema.Controls.Add(Me.GrObjetos)
        Me.TabEsquema.Controls.Add(Me.GrEsquema)
        Me.TabEsquema.Location = New System.Drawing.Point(4, 22)
        Me.TabEsquema.Name = "TabEsquema"
        Me.TabEsquema.Padding = New System.Windows.Forms.Padding(3)
        Me.TabEsquema.Size = New System.Drawing.Size(729, 398)
        Me.TabEsquema.TabIndex = 0
        Me.TabEsquema.Text = "Esquema"
        Me.TabEsquema.UseVisualStyleBackColor = True
        '
        'StrSearchLookupEdit1
        '
        Me.StrSearchLookupEdit1.AnchoTitulo = 0
        Me.StrSearchLookupEdit1.BackColor = System.Drawing.Color.Transparent
        Me.StrSearchLookupEdit1.campoCodigo = Nothing
        Me.StrSearchLookupEdit1.campoId = Nothing
        Me.StrSearchLookupEdit1.campoNombre = Nothing
        Me.StrSearchLookupEdit1.db = Nothing
        Me.StrSearchLookupEdit1.dt = Nothing
        Me.StrSearchLookupEdit1.EditValue = ""
        Me.StrSearchLookupEdit1.instruccionSql = Nothing
        Me.StrSearchLookupEdit1.Location = New System.Drawing.Point(274, 372)
        Me.StrSearchLookupEdit1.Name = "StrSearchLookupEdit1"
        Me.StrSearchLookupEdit1.Size = New System.Drawing.Size(390, 20)
        Me.StrSearchLookupEdit1.TabIndex = 25
        Me.StrSearchLookupEdit1.ValorCodigo = ""
        Me.StrSearchLookupEdit1.ValorId = 0
        '
        'LVersionSql
        '
        Me.LVersionSql.AutoSize = True
        Me.LVersionSql.Location = New System.Drawing.Point(10, 345)
        Me.LVersionSql.Name = "LVersionSql"
        Me.LVersionSql.Size = New System.Drawing.Size(42, 13)
        Me.LVersionSql.TabIndex = 24
        Me.LVersionSql.Text = "Version"
        '
        'GrObjetos
        '
        Me.GrObjetos.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrObjetos.Controls.Add(Me.BBuscarColumna)
        Me.GrObjetos.Controls.Add(Me.BBuscarTabla)
        Me.GrObjetos.Controls.Add(Me.ChIncluirPropietario)
        Me.GrObjetos.Controls.Add(Me.ChIncluirBaseDatos)
        Me.GrObjetos.Controls.Add(Me.CoVistas)
        Me.GrObjetos.Controls.Add(Me.Label27)
        Me.GrObjetos.Controls.Add(Me.CoTablas)
        Me.GrObjetos.Controls.Add(Me.Label26)
        Me.GrObjetos.Location = New System.Drawing.Point(6, 151)
        Me.GrObjetos.Name = "GrObjetos"
        Me.GrObjetos.Size = New System.Drawing.Size(717, 133)
        Me.GrObjetos.TabIndex = 23
        Me.GrObjetos.TabStop = False
        Me.GrObjetos.Text = "Objetos"
        '
        'BBuscarColumna
        '
        Me.BBuscarColumna.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BBuscarColumna.Location = New System.Drawing.Point(365, 99)
        Me.BBuscarColumna.Name = "BBuscarColumna"
        Me.BBuscarColumna.Size = New System.Drawing.Size(94, 23)
        Me.BBuscarColumna.TabIndex = 30
        Me.BBuscarColumna.Text = "Buscar columna"
        Me.BBuscarColumna.UseVisualStyleBackColor = True
        '
        'BBuscarTabla
        '
        Me.BBuscarTabla.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BBuscarTabla.Location = New System.Drawing.Point(239, 99)
        Me.BBuscarTabla.Name = "BBuscarTabla"
        Me.BBuscarTabla.Size = New System.Drawing.Size(94, 23)
        Me.BBuscarTabla.TabIndex = 29
        Me.BBuscarTabla.Text = "Buscar tabla"
        Me.BBuscarTabla.UseVisualStyleBackColor = True
        '
        'ChIncluirPropietario
        '
        Me.ChIncluirPropietario.AutoSize = True
        Me.ChIncluirPropietario.Location = New System.Drawing.Point(288, 19)
        Me.ChIncluirPropietario.Name = "ChIncluirPropietario"
        Me.ChIncluirPropietario.Size = New System.Drawing.Size(106, 17)
        Me.ChIncluirPropietario.TabIndex = 28
        Me.ChIncluirPropietario.Text = "Incluir propietario"
        Me.ChIncluirPropietario.UseVisualStyleBackColor = True
        '
        'ChIncluirBaseDatos
        '
        Me.ChIncluirBaseDatos.AutoSize = True
        Me.ChIncluirBaseDatos.Location = New System.Drawing.Point(129, 19)
        Me.ChIncluirBaseDatos.Name = "ChIncluirBaseDatos"
        Me.ChIncluirBaseDatos.Size = New System.Drawing.Size(124, 17)
        Me.ChIncluirBaseDatos.TabIndex = 27
        Me.ChIncluirBaseDatos.Text = "Incluir base de datos"
        Me.ChIncluirBaseDatos.UseVisualStyleBackColor = True
        '
        'CoVistas
        '
        Me.CoVistas.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CoVistas.FormattingEnabled = True
        Me.CoVistas.Location = New System.Drawing.Point(129, 72)
        Me.CoVistas.Name = "CoVistas"
        Me.CoVistas.Size = New System.Drawing.Size(519, 21)
        Me.CoVistas.TabIndex = 26
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(14, 75)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(35, 13)
        Me.Label27.TabIndex = 25
        Me.Label27.Text = "Vistas"
        '
        'CoTablas
        '
        Me.CoTablas.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CoTablas.FormattingEnabled = True
        Me.CoTablas.Location = New System.Drawing.Point(129, 45)
        Me.CoTablas.Name = "CoTablas"
        Me.CoTablas.Size = New System.Drawing.Size(519, 21)
        Me.CoTablas.TabIndex = 24
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(14, 49)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(39, 13)
        Me.Label26.TabIndex = 23
        Me.Label26.Text = "Tablas"
        '
        'GrEsquema
        '
        Me.GrEsquema.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrEsquema.Controls.Add(Me.LRestriccion5)
        Me.GrEsquema.Controls.Add(Me.LRestriccion4)
        Me.GrEsquema.Controls.Add(Me.LRestriccion3)
        Me.GrEsquema.Controls.Add(Me.LRestriccion2)
        Me.GrEsquema.Controls.Add(Me.CoEsquemaRestriccion5)
        Me.GrEsquema.Controls.Add(Me.CoEsquemaRestriccion4)
        Me.GrEsquema.Controls.Add(Me.CoEsquemaRestriccion3)
        Me.GrEsquema.Controls.Add(Me.CoEsquemaRestriccion2)
        Me.GrEsquema.Controls.Add(Me.CoEsquemaRestriccion1)
        Me.GrEsquema.Controls.Add(Me.LRestriccion1)
        Me.GrEsquema.Controls.Add(Me.CoEsquemaColeccion)
        Me.GrEsquema.Controls.Add(Me.Label24)
        Me.GrEsquema.Controls.Add(Me.BObtenerEsquema)
        Me.GrEsquema.Location = New System.Drawing.Point(6, 6)
        Me.GrEsquema.Name = "GrEsquema"
        Me.GrEsquema.Size = New System.Drawing.Size(717, 139)
        Me.GrEsquema.TabIndex = 22
        Me.GrEsquema.TabStop = False
        Me.GrEsquema.Text = "Obtención de metadatos"
        '
        'LRestriccion5
        '
        Me.LRestriccion5.AutoSize = True
        Me.LRestriccion5.Location = New System.Drawing.Point(189, 108)
        Me.LRestriccion5.Name = "LRestriccion5"
        Me.LRestriccion5.Size = New System.Drawing.Size(71, 13)
        Me.LRestriccion5.TabIndex = 32
        Me.LRestriccion5.Text = "Restricciones"
        Me.LRestriccion5.Visible = False
        '
        'LRestriccion4
        '
        Me.LRestriccion4.AutoSize = True
        Me.LRestriccion4.Location = New System.Drawing.Point(189, 86)
        Me.LRestriccion4.Name = "LRestriccion4"
        Me.LRestriccion4.Size = New System.Drawing.Size(71, 13)
        Me.LRestriccion4.TabIndex = 31
        Me.LRestriccion4.Text = "Restricciones"
        Me.LRestriccion4.Visible = False
        '
        'LRestriccion3
        '
        Me.LRestriccion3.AutoSize = True
        Me.LRestriccion3.Location = New System.Drawing.Point(189, 64)
        Me.LRestriccion3.Name = "LRestriccion3"
        Me.LRestriccion3.Size = New System.Drawing.Size(71, 13)
        Me.LRestriccion3.TabIndex = 30
        Me.LRestriccion3.Text = "Restricciones"
        Me.LRestriccion3.Visible = False
        '
        'LRestriccion2
        '
        Me.LRestriccion2.AutoSize = True
        Me.LRestriccion2.Location = New System.Drawing.Point(189, 42)
        Me.LRestriccion2.Name = "LRestriccion2"
        Me.LRestriccion2.Size = New System.Drawing.Size(71, 13)
        Me.LRestriccion2.TabIndex = 29
        Me.LRestriccion2.Text = "Restricciones"
        Me.LRestriccion2.Visible = False
        '
        'CoEsquemaRestriccion5
        '
        Me.CoEsquemaRestriccion5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CoEsquemaRestriccion5.FormattingEnabled = True
        Me.CoEsquemaRestriccion5.Location = New System.Drawing.Point(299, 105)
        Me.CoEsquemaRestriccion5.Name = "CoEsquemaRestriccion5"
        Me.CoEsquemaRestriccion5.Size = New System.Drawing.Size(293, 21)
        Me.CoEsquemaRestriccion5.TabIndex = 28
        Me.CoEsquemaRestriccion5.Visible = False
        '
        'CoEsquemaRestriccion4
        '
        Me.CoEsquemaRestriccion4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CoEsquemaRestriccion4.FormattingEnabled = True
        Me.CoEsquemaRestriccion4.Location = New System.Drawing.Point(299, 83)
        Me.CoEsquemaRestriccion4.Name = "CoEsquemaRestriccion4"
        Me.CoEsquemaRestriccion4.Size = New System.Drawing.Size(293, 21)
        Me.CoEsquemaRestriccion4.TabIndex = 27
        Me.CoEsquemaRestriccion4.Visible = False
        '
        'CoEsquemaRestriccion3
        '
        Me.CoEsquemaRestriccion3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CoEsquemaRestriccion3.FormattingEnabled = True
        Me.CoEsquemaRestriccion3.Location = New System.Drawing.Point(299, 61)
        Me.CoEsquemaRestriccion3.Name = "CoEsquemaRestriccion3"
        Me.CoEsquemaRestriccion3.Size = New System.Drawing.Size(293, 21)
        Me.CoEsquemaRestriccion3.TabIndex = 26
        Me.CoEsquemaRestriccion3.Visible = False
        '
        'CoEsquemaRestriccion2
        '
        Me.CoEsquemaRestriccion2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CoEsquemaRestriccion2.FormattingEnabled = True
        Me.CoEsquemaRestriccion2.Location = New System.Drawing.Point(299, 39)
        Me.CoEsquemaRestriccion2.Name = "CoEsquemaRestriccion2"
        Me.CoEsquemaRestriccion2.Size = New System.Drawing.Size(293, 21)
        Me.CoEsquemaRestriccion2.TabIndex = 25
        Me.CoEsquemaRestriccion2.Visible = False
        '
        'CoEsquemaRestriccion1
        '
        Me.CoEsquemaRestriccion1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CoEsquemaRestriccion1.FormattingEnabled = True
        Me.CoEsquemaRestriccion1.Location = New System.Drawing.Point(299, 17)
        Me.CoEsquemaRestriccion1.Name = "CoEsquemaRestriccion1"
        Me.CoEsquemaRestriccion1.Size = New System.Drawing.Size(293, 21)
        Me.CoEsquemaRestriccion1.TabIndex = 24
        Me.CoEsquemaRestriccion1.Visible = False
        '
        'LRestriccion1
        '
        Me.LRestriccion1.AutoSize = True
        Me.LRestriccion1.Location = New System.Drawing.Point(189, 21)
        Me.LRestriccion1.Name = "LRestriccion1"
        Me.LRestriccion1.Size = New System.Drawing.Size(71, 13)
        Me.LRestriccion1.TabIndex = 23
        Me.LRestriccion1.Text = "Restricciones"
        Me.LRestriccion1.Visible = False
        '
        'CoEsquemaColeccion
        '
        Me.CoEsquemaColeccion.FormattingEnabled = True
        Me.CoEsquemaColeccion.Location = New System.Drawing.Point(59, 17)
        Me.CoEsquemaColeccion.Name = "CoEsquemaColeccion"
        Me.CoEsquemaColeccion.Size = New System.Drawing.Size(119, 21)
        Me.CoEsquemaColeccion.TabIndex = 22
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(4, 21)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(54, 13)
        Me.Label24.TabIndex = 0
        Me.Label24.Text = "Colección"
        '
        'BObtenerEsquema
        '
        Me.BObtenerEsquema.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BObtenerEsquema.Location = New System.Drawing.Point(598, 15)
        Me.BObtenerEsquema.Name = "BObtenerEsquema"
        Me.BObtenerEsquema.Size = New System.Drawing.Size(113, 23)
        Me.BObtenerEsquema.TabIndex = 21
        Me.BObtenerEsquema.Text = "Obtener esquema"
        Me.BObtenerEsquema.UseVisualStyleBackColor = True
        '
        'TabEjecutar
        '
        Me.TabEjecutar.Controls.Add(Me.TEjecutarSql)
        Me.TabEjecutar.Controls.Add(Me.ToolStrip1)
        Me.TabEjecutar.Location = New System.Drawing.Point(4, 22)
        Me.TabEjecutar.Name = "TabEjecutar"
        Me.TabEjecutar.Padding = New System.Windows.Forms.Padding(3)
        Me.TabEjecutar.Size = New System.Drawing.Size(729, 398)
        Me.TabEjecutar.TabIndex = 1
        Me.TabEjecutar.Text = "Ejecutar"
        Me.TabEjecutar.UseVisualStyleBackColor = True
        '
        'TEjecutarSql
        '
        Me.TEjecutarSql.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TEjecutarSql.Location = New System.Drawing.Point(3, 28)
        Me.TEjecutarSql.MaxLength = 0
        Me.TEjecutarSql.Multiline = True
        Me.TEjecutarSql.Name = "TEjecutarSql"
        Me.TEjecutarSql.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TEjecutarSql.Size = New System.Drawing.Size(723, 367)
        Me.TEjecutarSql.TabIndex = 19
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_MostrarDatos, Me.TSB_MostrarBI, Me.TSB_MostrarRegistro, Me.ToolStripSeparator2, Me.TSB_Seleccion, Me.ToolStripSeparator1, Me.TSB_EjecutarSql, Me.ToolStripSeparator3, Me.TSB_Transaccion_B, Me.TSB_Transaccion_R, Me.TSB_Transaccion_C})
        Me.ToolStrip1.Location = New System.Drawing.Point(3, 3)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(723, 25)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'TSB_MostrarDatos
        '
        Me.TSB_MostrarDatos.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSB_MostrarDatos.Image = CType(resources.GetObject("TSB_MostrarDatos.Image"), System.Drawing.Image)
        Me.TSB_MostrarDatos.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_MostrarDatos.Name = "TSB_MostrarDatos"
        Me.TSB_MostrarDatos.Size = New System.Drawing.Size(84, 22)
        Me.TSB_MostrarDatos.Text = "Mostrar datos"
        '
        'TSB_MostrarBI
        '
        Me.TSB_MostrarBI.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSB_MostrarBI.Image = CType(resources.GetObject("TSB_MostrarBI.Image"), System.Drawing.Image)
        Me.TSB_MostrarBI.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_MostrarBI.Name = "TSB_MostrarBI"
        Me.TSB_MostrarBI.Size = New System.Drawing.Size(65, 22)
        Me.TSB_MostrarBI.Text = "Mostrar BI"
        '
        'TSB_MostrarRegistro
        '
        Me.TSB_MostrarRegistro.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSB_MostrarRegistro.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_MostrarRegistro.Name = "TSB_MostrarRegistro"
        Me.TSB_MostrarRegistro.Size = New System.Drawing.Size(95, 22)
        Me.TSB_MostrarRegistro.Text = "Mostrar registro"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_Seleccion
        '
        Me.TSB_Seleccion.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSB_Seleccion.Image = CType(resources.GetObject("TSB_Seleccion.Image"), System.Drawing.Image)
        Me.TSB_Seleccion.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Seleccion.Name = "TSB_Seleccion"
        Me.TSB_Seleccion.Size = New System.Drawing.Size(61, 22)
        Me.TSB_Seleccion.Text = "Selección"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_EjecutarSql
        '
        Me.TSB_EjecutarSql.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSB_EjecutarSql.Image = CType(resources.GetObject("TSB_EjecutarSql.Image"), System.Drawing.Image)
        Me.TSB_EjecutarSql.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_EjecutarSql.Name = "TSB_EjecutarSql"
        Me.TSB_EjecutarSql.Size = New System.Drawing.Size(139, 22)
        Me.TSB_EjecutarSql.Text = "Ejecutar instrucción SQL"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_Transaccion_B
        '
        Me.TSB_Transaccion_B.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSB_Transaccion_B.Image = CType(resources.GetObject("TSB_Transaccion_B.Image"), System.Drawing.Image)
        Me.TSB_Transaccion_B.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Transaccion_B.Name = "TSB_Transaccion_B"
        Me.TSB_Transaccion_B.Size = New System.Drawing.Size(107, 22)
        Me.TSB_Transaccion_B.Text = "Iniciar transacción"
        '
        'TSB_Transaccion_R
        '
        Me.TSB_Transaccion_R.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSB_Transaccion_R.Enabled = False
        Me.TSB_Transaccion_R.Image = CType(resources.GetObject("TSB_Transaccion_R.Image"), System.Drawing.Image)
        Me.TSB_Transaccion_R.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Transaccion_R.Name = "TSB_Transaccion_R"
        Me.TSB_Transaccion_R.Size = New System.Drawing.Size(56, 22)
        Me.TSB_Transaccion_R.Text = "Rollback"
        '
        'TSB_Transaccion_C
        '
        Me.TSB_Transaccion_C.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSB_Transaccion_C.Enabled = False
        Me.TSB_Transaccion_C.Image = CType(resources.GetObject("TSB_Transaccion_C.Image"), System.Drawing.Image)
        Me.TSB_Transaccion_C.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Transaccion_C.Name = "TSB_Transaccion_C"
        Me.TSB_Transaccion_C.Size = New System.Drawing.Size(55, 22)
        Me.TSB_Transaccion_C.Text = "Commit"
        '
        'TabUtilidades
        '
        Me.TabUtilidades.Controls.Add(Me.BCompararBBDD)
        Me.TabUtilidades.Controls.Add(Me.GroupBox12)
        Me.TabUtilidades.Controls.Add(Me.GrXML)
        Me.TabUtilidades.Controls.Add(Me.GroupBox4)
        Me.TabUtilidades.Controls.Add(Me.GroupBox3)
        Me.TabUtilidades.Location = New System.Drawing.Point(4, 22)
        Me.TabUtilidades.Name = "TabUtilidades"
        Me.TabUtilidades.Size = New System.Drawing.Size(729, 398)
        Me.TabUtilidades.TabIndex = 2
        Me.TabUtilidades.Text = "Utilidades"
        Me.TabUtilidades.UseVisualStyleBackColor = True
        '
        'BCompararBBDD
        '
        Me.BCompararBBDD.Location = New System.Drawing.Point(335, 121)
        Me.BCompararBBDD.Name = "BCompararBBDD"
        Me.BCompararBBDD.Size = New System.Drawing.Size(208, 23)
        Me.BCompararBBDD.TabIndex = 21
        Me.BCompararBBDD.Text = "Comparar BBDD"
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.BAccessReparar)
        Me.GroupBox12.Controls.Add(Me.BAccessCompactar)
        Me.GroupBox12.Location = New System.Drawing.Point(167, 102)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(145, 82)
        Me.GroupBox12.TabIndex = 3
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "Access"
        '
        'BAccessReparar
        '
        Me.BAccessReparar.Location = New System.Drawing.Point(15, 48)
        Me.BAccessReparar.Name = "BAccessReparar"
        Me.BAccessReparar.Size = New System.Drawing.Size(114, 23)
        Me.BAccessReparar.TabIndex = 2
        Me.BAccessReparar.Text = "Reparar"
        Me.BAccessReparar.UseVisualStyleBackColor = True
        '
        'BAccessCompactar
        '
        Me.BAccessCompactar.Location = New System.Drawing.Point(15, 19)
        Me.BAccessCompactar.Name = "BAccessCompactar"
        Me.BAccessCompactar.Size = New System.Drawing.Size(114, 23)
        Me.BAccessCompactar.TabIndex = 1
        Me.BAccessCompactar.Text = "Compactar"
        Me.BAccessCompactar.UseVisualStyleBackColor = True
        '
        'GrXML
        '
        Me.GrXML.Controls.Add(Me.BImportarXML)
        Me.GrXML.Location = New System.Drawing.Point(16, 102)
        Me.GrXML.Name = "GrXML"
        Me.GrXML.Size = New System.Drawing.Size(145, 82)
        Me.GrXML.TabIndex = 2
        Me.GrXML.TabStop = False
        Me.GrXML.Text = "XML"
        '
        'BImportarXML
        '
        Me.BImportarXML.Location = New System.Drawing.Point(15, 19)
        Me.BImportarXML.Name = "BImportarXML"
        Me.BImportarXML.Size = New System.Drawing.Size(114, 23)
        Me.BImportarXML.TabIndex = 1
        Me.BImportarXML.Text = "Importar XML"
        Me.BImportarXML.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.BInstruccionSql)
        Me.GroupBox4.Controls.Add(Me.BInsertarDesdeExcel)
        Me.GroupBox4.Controls.Add(Me.BAplicarFomatoDatos)
        Me.GroupBox4.Controls.Add(Me.BBorrarTablas)
        Me.GroupBox4.Location = New System.Drawing.Point(167, 14)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(437, 82)
        Me.GroupBox4.TabIndex = 1
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "DATOS"
        '
        'BInstruccionSql
        '
        Me.BInstruccionSql.Location = New System.Drawing.Point(194, 48)
        Me.BInstruccionSql.Name = "BInstruccionSql"
        Me.BInstruccionSql.Size = New System.Drawing.Size(164, 23)
        Me.BInstruccionSql.TabIndex = 4
        Me.BInstruccionSql.Text = "Instrucción SQL"
        Me.BInstruccionSql.UseVisualStyleBackColor = True
        '
        'BInsertarDesdeExcel
        '
        Me.BInsertarDesdeExcel.Location = New System.Drawing.Point(194, 19)
        Me.BInsertarDesdeExcel.Name = "BInsertarDesdeExcel"
        Me.BInsertarDesdeExcel.Size = New System.Drawing.Size(164, 23)
        Me.BInsertarDesdeExcel.TabIndex = 3
        Me.BInsertarDesdeExcel.Text = "Insertar registros desde Excel"
        Me.BInsertarDesdeExcel.UseVisualStyleBackColor = True
        '
        'BAplicarFomatoDatos
        '
        Me.BAplicarFomatoDatos.Location = New System.Drawing.Point(15, 48)
        Me.BAplicarFomatoDatos.Name = "BAplicarFomatoDatos"
        Me.BAplicarFomatoDatos.Size = New System.Drawing.Size(164, 23)
        Me.BAplicarFomatoDatos.TabIndex = 2
        Me.BAplicarFomatoDatos.Text = "Aplicar formato a datos"
        Me.BAplicarFomatoDatos.UseVisualStyleBackColor = True
        '
        'BBorrarTablas
        '
        Me.BBorrarTablas.Location = New System.Drawing.Point(15, 19)
        Me.BBorrarTablas.Name = "BBorrarTablas"
        Me.BBorrarTablas.Size = New System.Drawing.Size(164, 23)
        Me.BBorrarTablas.TabIndex = 1
        Me.BBorrarTablas.Text = "Borrar contenido de tablas"
        Me.BBorrarTablas.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.BLinksDefinir)
        Me.GroupBox3.Controls.Add(Me.BLinksCargar)
        Me.GroupBox3.Location = New System.Drawing.Point(16, 14)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(145, 82)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "LINKS"
        '
        'BLinksDefinir
        '
        Me.BLinksDefinir.Location = New System.Drawing.Point(15, 19)
        Me.BLinksDefinir.Name = "BLinksDefinir"
        Me.BLinksDefinir.Size = New System.Drawing.Size(114, 23)
        Me.BLinksDefinir.TabIndex = 1
        Me.BLinksDefinir.Text = "Definir links"
        Me.BLinksDefinir.UseVisualStyleBackColor = True
        '
        'BLinksCargar
        '
        Me.BLinksCargar.Location = New System.Drawing.Point(15, 48)
        Me.BLinksCargar.Name = "BLinksCargar"
        Me.BLinksCargar.Size = New System.Drawing.Size(114, 23)
        Me.BLinksCargar.TabIndex = 0
        Me.BLinksCargar.Text = "Cargar menú"
        Me.BLinksCargar.UseVisualStyleBackColor = True
        '
        'TabDiccionario
        '
        Me.TabDiccionario.Controls.Add(Me.GroupBox9)
        Me.TabDiccionario.Controls.Add(Me.BDiccionarioComprobar)
        Me.TabDiccionario.Controls.Add(Me.BDiccionario)
        Me.TabDiccionario.Location = New System.Drawing.Point(4, 22)
        Me.TabDiccionario.Name = "TabDiccionario"
        Me.TabDiccionario.Padding = New System.Windows.Forms.Padding(3)
        Me.TabDiccionario.Size = New System.Drawing.Size(729, 398)
        Me.TabDiccionario.TabIndex = 3
        Me.TabDiccionario.Text = "Diccionario"
        Me.TabDiccionario.UseVisualStyleBackColor = True
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.BDiccionarioAplicar)
        Me.GroupBox9.Controls.Add(Me.BRutaDiccionario)
        Me.GroupBox9.Controls.Add(Me.TRutaDiccionario)
        Me.GroupBox9.Location = New System.Drawing.Point(15, 16)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(634, 55)
        Me.GroupBox9.TabIndex = 29
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Asociar diccionario"
        '
        'BDiccionarioAplicar
        '
        Me.BDiccionarioAplicar.Location = New System.Drawing.Point(493, 19)
        Me.BDiccionarioAplicar.Name = "BDiccionarioAplicar"
        Me.BDiccionarioAplicar.Size = New System.Drawing.Size(91, 25)
        Me.BDiccionarioAplicar.TabIndex = 29
        Me.BDiccionarioAplicar.Text = "Aplicar"
        Me.BDiccionarioAplicar.UseVisualStyleBackColor = True
        '
        'BRutaDiccionario
        '
        Me.BRutaDiccionario.Location = New System.Drawing.Point(424, 22)
        Me.BRutaDiccionario.Name = "BRutaDiccionario"
        Me.BRutaDiccionario.Size = New System.Drawing.Size(36, 20)
        Me.BRutaDiccionario.TabIndex = 28
        Me.BRutaDiccionario.Text = "..."
        Me.BRutaDiccionario.UseVisualStyleBackColor = True
        '
        'TRutaDiccionario
        '
        Me.TRutaDiccionario.Location = New System.Drawing.Point(16, 22)
        Me.TRutaDiccionario.Name = "TRutaDiccionario"
        Me.TRutaDiccionario.Size = New System.Drawing.Size(402, 20)
        Me.TRutaDiccionario.TabIndex = 0
        Me.TRutaDiccionario.Text = "Z:\Documentos\Visual Studio 2010\Projects\Tree\Tree\bin\Tree.XmlDiccionario"
        '
        'BDiccionarioComprobar
        '
        Me.BDiccionarioComprobar.Location = New System.Drawing.Point(15, 118)
        Me.BDiccionarioComprobar.Name = "BDiccionarioComprobar"
        Me.BDiccionarioComprobar.Size = New System.Drawing.Size(147, 25)
        Me.BDiccionarioComprobar.TabIndex = 28
        Me.BDiccionarioComprobar.Text = "Comprobar estructura"
        Me.BDiccionarioComprobar.UseVisualStyleBackColor = True
        '
        'BDiccionario
        '
        Me.BDiccionario.Location = New System.Drawing.Point(15, 87)
        Me.BDiccionario.Name = "BDiccionario"
        Me.BDiccionario.Size = New System.Drawing.Size(147, 25)
        Me.BDiccionario.TabIndex = 27
        Me.BDiccionario.Text = "Mostrar diccionario"
        Me.BDiccionario.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.LPool)
        Me.GroupBox2.Controls.Add(Me.Label28)
        Me.GroupBox2.Controls.Add(Me.LInfoConexion)
        Me.GroupBox2.Controls.Add(Me.BSeleccionarConexion)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 12)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(746, 48)
        Me.GroupBox2.TabIndex = 19
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Conexión a base de datos"
        '
        'LPool
        '
        Me.LPool.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LPool.AutoSize = True
        Me.LPool.Location = New System.Drawing.Point(704, 22)
        Me.LPool.Name = "LPool"
        Me.LPool.Size = New System.Drawing.Size(16, 13)
        Me.LPool.TabIndex = 23
        Me.LPool.Text = "..."
        '
        'Label28
        '
        Me.Label28.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(670, 22)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(28, 13)
        Me.Label28.TabIndex = 22
        Me.Label28.Text = "Pool"
        '
        'LInfoConexion
        '
        Me.LInfoConexion.AutoSize = True
        Me.LInfoConexion.Location = New System.Drawing.Point(122, 22)
        Me.LInfoConexion.Name = "LInfoConexion"
        Me.LInfoConexion.Size = New System.Drawing.Size(16, 13)
        Me.LInfoConexion.TabIndex = 20
        Me.LInfoConexion.Text = "..."
        '
        'BSeleccionarConexion
        '
        Me.BSeleccionarConexion.Location = New System.Drawing.Point(3, 17)
        Me.BSeleccionarConexion.Name = "BSeleccionarConexion"
        Me.BSeleccionarConexion.Size = New System.Drawing.Size(98, 23)
        Me.BSeleccionarConexion.TabIndex = 20
        Me.BSeleccionarConexion.Text = "Conexión"
        Me.BSeleccionarConexion.UseVisualStyleBackColor = True
        '
        'TabInfo
        '
        Me.TabInfo.Controls.Add(Me.BGenerarPDF)
        Me.TabInfo.Controls.Add(Me.GroupBox11)
        Me.TabInfo.Controls.Add(Me.LBits)
        Me.TabInfo.Controls.Add(Me.GroupBox10)
        Me.TabInfo.Controls.Add(Me.BProcesos)
        Me.TabInfo.Controls.Add(Me.GroupBox6)
        Me.TabInfo.Controls.Add(Me.GrSistema)
        Me.TabInfo.Controls.Add(Me.GrInfoEntorno)
        Me.TabInfo.Location = New System.Drawing.Point(4, 22)
        Me.TabInfo.Name = "TabInfo"
        Me.TabInfo.Padding = New System.Windows.Forms.Padding(3)
        Me.TabInfo.Size = New System.Drawing.Size(755, 520)
        Me.TabInfo.TabIndex = 0
        Me.TabInfo.Text = "Información"
        Me.TabInfo.UseVisualStyleBackColor = True
        '
        'BGenerarPDF
        '
        Me.BGenerarPDF.Location = New System.Drawing.Point(648, 485)
        Me.BGenerarPDF.Name = "BGenerarPDF"
        Me.BGenerarPDF.Size = New System.Drawing.Size(95, 23)
        Me.BGenerarPDF.TabIndex = 27
        Me.BGenerarPDF.Text = "Generar PDF"
        Me.BGenerarPDF.UseVisualStyleBackColor = True
        '
        'GroupBox11
        '
        Me.GroupBox11.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox11.Controls.Add(Me.BImpresoraPredeterminar)
        Me.GroupBox11.Controls.Add(Me.CoImpresoras)
        Me.GroupBox11.Location = New System.Drawing.Point(406, 415)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(343, 52)
        Me.GroupBox11.TabIndex = 26
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "Impresoras"
        '
        'BImpresoraPredeterminar
        '
        Me.BImpresoraPredeterminar.Location = New System.Drawing.Point(243, 18)
        Me.BImpresoraPredeterminar.Name = "BImpresoraPredeterminar"
        Me.BImpresoraPredeterminar.Size = New System.Drawing.Size(95, 23)
        Me.BImpresoraPredeterminar.TabIndex = 17
        Me.BImpresoraPredeterminar.Text = "Predeterminar"
        Me.BImpresoraPredeterminar.UseVisualStyleBackColor = True
        '
        'CoImpresoras
        '
        Me.CoImpresoras.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoImpresoras.FormattingEnabled = True
        Me.CoImpresoras.Location = New System.Drawing.Point(6, 19)
        Me.CoImpresoras.Name = "CoImpresoras"
        Me.CoImpresoras.Size = New System.Drawing.Size(235, 21)
        Me.CoImpresoras.TabIndex = 0
        '
        'LBits
        '
        Me.LBits.AutoSize = True
        Me.LBits.Location = New System.Drawing.Point(678, 78)
        Me.LBits.Name = "LBits"
        Me.LBits.Size = New System.Drawing.Size(45, 13)
        Me.LBits.TabIndex = 25
        Me.LBits.Text = "xXX bits"
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.BActividadIniciar)
        Me.GroupBox10.Controls.Add(Me.LInfoActividad)
        Me.GroupBox10.Location = New System.Drawing.Point(6, 468)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(636, 46)
        Me.GroupBox10.TabIndex = 6
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Actividad"
        '
        'BActividadIniciar
        '
        Me.BActividadIniciar.Location = New System.Drawing.Point(523, 17)
        Me.BActividadIniciar.Name = "BActividadIniciar"
        Me.BActividadIniciar.Size = New System.Drawing.Size(101, 23)
        Me.BActividadIniciar.TabIndex = 16
        Me.BActividadIniciar.Text = "Iniciar"
        Me.BActividadIniciar.UseVisualStyleBackColor = True
        '
        'LInfoActividad
        '
        Me.LInfoActividad.AutoSize = True
        Me.LInfoActividad.Location = New System.Drawing.Point(71, 22)
        Me.LInfoActividad.Name = "LInfoActividad"
        Me.LInfoActividad.Size = New System.Drawing.Size(16, 13)
        Me.LInfoActividad.TabIndex = 15
        Me.LInfoActividad.Text = "..."
        '
        'BProcesos
        '
        Me.BProcesos.Location = New System.Drawing.Point(648, 19)
        Me.BProcesos.Name = "BProcesos"
        Me.BProcesos.Size = New System.Drawing.Size(101, 23)
        Me.BProcesos.TabIndex = 5
        Me.BProcesos.Text = "Procesos"
        Me.BProcesos.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.LConexionInternet)
        Me.GroupBox6.Location = New System.Drawing.Point(6, 415)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(391, 52)
        Me.GroupBox6.TabIndex = 4
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Conexión a internet"
        '
        'LConexionInternet
        '
        Me.LConexionInternet.AutoSize = True
        Me.LConexionInternet.Location = New System.Drawing.Point(12, 28)
        Me.LConexionInternet.Name = "LConexionInternet"
        Me.LConexionInternet.Size = New System.Drawing.Size(16, 13)
        Me.LConexionInternet.TabIndex = 15
        Me.LConexionInternet.Text = "..."
        '
        'GrSistema
        '
        Me.GrSistema.Controls.Add(Me.TFechaActual)
        Me.GrSistema.Controls.Add(Me.Label38)
        Me.GrSistema.Controls.Add(Me.Label9)
        Me.GrSistema.Controls.Add(Me.GroupBox1)
        Me.GrSistema.Controls.Add(Me.TUltimaFecha)
        Me.GrSistema.Controls.Add(Me.TSeparadorDecimal)
        Me.GrSistema.Controls.Add(Me.Label20)
        Me.GrSistema.Controls.Add(Me.Label11)
        Me.GrSistema.Controls.Add(Me.TWindowsInfoArchivosRutaEnsambladoStrLib)
        Me.GrSistema.Controls.Add(Me.TInfoEquipo)
        Me.GrSistema.Controls.Add(Me.Label15)
        Me.GrSistema.Controls.Add(Me.Label12)
        Me.GrSistema.Controls.Add(Me.TInfoClaveEquipo)
        Me.GrSistema.Location = New System.Drawing.Point(6, 242)
        Me.GrSistema.Name = "GrSistema"
        Me.GrSistema.Size = New System.Drawing.Size(636, 167)
        Me.GrSistema.TabIndex = 3
        Me.GrSistema.TabStop = False
        '
        'TFechaActual
        '
        Me.TFechaActual.Location = New System.Drawing.Point(457, 68)
        Me.TFechaActual.Name = "TFechaActual"
        Me.TFechaActual.Size = New System.Drawing.Size(113, 20)
        Me.TFechaActual.TabIndex = 28
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(378, 71)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(69, 13)
        Me.Label38.TabIndex = 27
        Me.Label38.Text = "Fecha actual"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(6, 16)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(95, 13)
        Me.Label9.TabIndex = 16
        Me.Label9.Text = "Separador decimal"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.TWindowsInfoVersionPrograma)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.TWindowsInfoRutaPrograma)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GroupBox1.Location = New System.Drawing.Point(6, 94)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(621, 66)
        Me.GroupBox1.TabIndex = 22
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Windows"
        '
        'TWindowsInfoVersionPrograma
        '
        Me.TWindowsInfoVersionPrograma.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TWindowsInfoVersionPrograma.Location = New System.Drawing.Point(167, 39)
        Me.TWindowsInfoVersionPrograma.Name = "TWindowsInfoVersionPrograma"
        Me.TWindowsInfoVersionPrograma.Size = New System.Drawing.Size(448, 20)
        Me.TWindowsInfoVersionPrograma.TabIndex = 9
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(6, 42)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(155, 13)
        Me.Label14.TabIndex = 8
        Me.Label14.Text = "Windows.Info.VersionPrograma"
        '
        'TWindowsInfoRutaPrograma
        '
        Me.TWindowsInfoRutaPrograma.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TWindowsInfoRutaPrograma.Location = New System.Drawing.Point(167, 13)
        Me.TWindowsInfoRutaPrograma.Name = "TWindowsInfoRutaPrograma"
        Me.TWindowsInfoRutaPrograma.Size = New System.Drawing.Size(448, 20)
        Me.TWindowsInfoRutaPrograma.TabIndex = 7
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(6, 16)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(143, 13)
        Me.Label13.TabIndex = 6
        Me.Label13.Text = "Windows.Info.RutaPrograma"
        '
        'TUltimaFecha
        '
        Me.TUltimaFecha.Location = New System.Drawing.Point(231, 68)
        Me.TUltimaFecha.Name = "TUltimaFecha"
        Me.TUltimaFecha.Size = New System.Drawing.Size(113, 20)
        Me.TUltimaFecha.TabIndex = 26
        '
        'TSeparadorDecimal
        '
        Me.TSeparadorDecimal.Location = New System.Drawing.Point(107, 13)
        Me.TSeparadorDecimal.Name = "TSeparadorDecimal"
        Me.TSeparadorDecimal.Size = New System.Drawing.Size(41, 20)
        Me.TSeparadorDecimal.TabIndex = 17
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(6, 71)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(83, 13)
        Me.Label20.TabIndex = 25
        Me.Label20.Text = "Ultima fecha PC"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(232, 16)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(40, 13)
        Me.Label11.TabIndex = 18
        Me.Label11.Text = "Equipo"
        '
        'TWindowsInfoArchivosRutaEnsambladoStrLib
        '
        Me.TWindowsInfoArchivosRutaEnsambladoStrLib.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TWindowsInfoArchivosRutaEnsambladoStrLib.Location = New System.Drawing.Point(231, 42)
        Me.TWindowsInfoArchivosRutaEnsambladoStrLib.Name = "TWindowsInfoArchivosRutaEnsambladoStrLib"
        Me.TWindowsInfoArchivosRutaEnsambladoStrLib.Size = New System.Drawing.Size(399, 20)
        Me.TWindowsInfoArchivosRutaEnsambladoStrLib.TabIndex = 11
        '
        'TInfoEquipo
        '
        Me.TInfoEquipo.Location = New System.Drawing.Point(278, 13)
        Me.TInfoEquipo.Name = "TInfoEquipo"
        Me.TInfoEquipo.Size = New System.Drawing.Size(113, 20)
        Me.TInfoEquipo.TabIndex = 19
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(6, 45)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(180, 13)
        Me.Label15.TabIndex = 10
        Me.Label15.Text = "Info.Archivos.RutaEnsambladoStrLib"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(411, 16)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(34, 13)
        Me.Label12.TabIndex = 20
        Me.Label12.Text = "Clave"
        '
        'TInfoClaveEquipo
        '
        Me.TInfoClaveEquipo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TInfoClaveEquipo.Location = New System.Drawing.Point(457, 13)
        Me.TInfoClaveEquipo.Name = "TInfoClaveEquipo"
        Me.TInfoClaveEquipo.Size = New System.Drawing.Size(173, 20)
        Me.TInfoClaveEquipo.TabIndex = 21
        '
        'GrInfoEntorno
        '
        Me.GrInfoEntorno.Controls.Add(Me.Label3)
        Me.GrInfoEntorno.Controls.Add(Me.Label1)
        Me.GrInfoEntorno.Controls.Add(Me.TInfoEntornoCarpetaDatosUsuarioConVersion)
        Me.GrInfoEntorno.Controls.Add(Me.Label17)
        Me.GrInfoEntorno.Controls.Add(Me.Label2)
        Me.GrInfoEntorno.Controls.Add(Me.TInfoEntornoCarpetaWindows)
        Me.GrInfoEntorno.Controls.Add(Me.TInfoEntornoCarpetaDatosUsuarioSinVersion)
        Me.GrInfoEntorno.Controls.Add(Me.TInfoEntornoCarpetaDatosUsuarioRaiz)
        Me.GrInfoEntorno.Controls.Add(Me.Label4)
        Me.GrInfoEntorno.Controls.Add(Me.TInfoEntornoCarpetaRaizDatosPrograma)
        Me.GrInfoEntorno.Controls.Add(Me.Label5)
        Me.GrInfoEntorno.Controls.Add(Me.TInfoEntornoCarpetaDatosUsuarioLocal)
        Me.GrInfoEntorno.Controls.Add(Me.Label6)
        Me.GrInfoEntorno.Controls.Add(Me.TInfoEntornoCarpetaDocumentos)
        Me.GrInfoEntorno.Controls.Add(Me.Label7)
        Me.GrInfoEntorno.Controls.Add(Me.TInfoEntornoCarpetaDatosPrograma)
        Me.GrInfoEntorno.Controls.Add(Me.TInfoEntornoCarpetaSistema)
        Me.GrInfoEntorno.Controls.Add(Me.Label8)
        Me.GrInfoEntorno.Location = New System.Drawing.Point(6, 6)
        Me.GrInfoEntorno.Name = "GrInfoEntorno"
        Me.GrInfoEntorno.Size = New System.Drawing.Size(636, 232)
        Me.GrInfoEntorno.TabIndex = 2
        Me.GrInfoEntorno.TabStop = False
        Me.GrInfoEntorno.Text = "Info.Entorno."
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 23)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(129, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "CarpetaDatosUsuarioRaiz"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 49)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(162, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "CarpetaDatosUsuarioConVersion"
        '
        'TInfoEntornoCarpetaDatosUsuarioConVersion
        '
        Me.TInfoEntornoCarpetaDatosUsuarioConVersion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TInfoEntornoCarpetaDatosUsuarioConVersion.Location = New System.Drawing.Point(175, 46)
        Me.TInfoEntornoCarpetaDatosUsuarioConVersion.Name = "TInfoEntornoCarpetaDatosUsuarioConVersion"
        Me.TInfoEntornoCarpetaDatosUsuarioConVersion.Size = New System.Drawing.Size(452, 20)
        Me.TInfoEntornoCarpetaDatosUsuarioConVersion.TabIndex = 1
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(397, 204)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(51, 13)
        Me.Label17.TabIndex = 24
        Me.Label17.Text = "Windows"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 75)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(158, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "CarpetaDatosUsuarioSinVersion"
        '
        'TInfoEntornoCarpetaWindows
        '
        Me.TInfoEntornoCarpetaWindows.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TInfoEntornoCarpetaWindows.Location = New System.Drawing.Point(457, 201)
        Me.TInfoEntornoCarpetaWindows.Name = "TInfoEntornoCarpetaWindows"
        Me.TInfoEntornoCarpetaWindows.Size = New System.Drawing.Size(170, 20)
        Me.TInfoEntornoCarpetaWindows.TabIndex = 23
        '
        'TInfoEntornoCarpetaDatosUsuarioSinVersion
        '
        Me.TInfoEntornoCarpetaDatosUsuarioSinVersion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TInfoEntornoCarpetaDatosUsuarioSinVersion.Location = New System.Drawing.Point(175, 72)
        Me.TInfoEntornoCarpetaDatosUsuarioSinVersion.Name = "TInfoEntornoCarpetaDatosUsuarioSinVersion"
        Me.TInfoEntornoCarpetaDatosUsuarioSinVersion.Size = New System.Drawing.Size(452, 20)
        Me.TInfoEntornoCarpetaDatosUsuarioSinVersion.TabIndex = 3
        '
        'TInfoEntornoCarpetaDatosUsuarioRaiz
        '
        Me.TInfoEntornoCarpetaDatosUsuarioRaiz.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TInfoEntornoCarpetaDatosUsuarioRaiz.Location = New System.Drawing.Point(175, 20)
        Me.TInfoEntornoCarpetaDatosUsuarioRaiz.Name = "TInfoEntornoCarpetaDatosUsuarioRaiz"
        Me.TInfoEntornoCarpetaDatosUsuarioRaiz.Size = New System.Drawing.Size(452, 20)
        Me.TInfoEntornoCarpetaDatosUsuarioRaiz.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 127)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(138, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "CarpetaDatosProgramaRaiz"
        '
        'TInfoEntornoCarpetaRaizDatosPrograma
        '
        Me.TInfoEntornoCarpetaRaizDatosPrograma.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TInfoEntornoCarpetaRaizDatosPrograma.Location = New System.Drawing.Point(175, 124)
        Me.TInfoEntornoCarpetaRaizDatosPrograma.Name = "TInfoEntornoCarpetaRaizDatosPrograma"
        Me.TInfoEntornoCarpetaRaizDatosPrograma.Size = New System.Drawing.Size(452, 20)
        Me.TInfoEntornoCarpetaRaizDatosPrograma.TabIndex = 7
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 101)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(134, 13)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "CarpetaDatosUsuarioLocal"
        '
        'TInfoEntornoCarpetaDatosUsuarioLocal
        '
        Me.TInfoEntornoCarpetaDatosUsuarioLocal.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TInfoEntornoCarpetaDatosUsuarioLocal.Location = New System.Drawing.Point(175, 98)
        Me.TInfoEntornoCarpetaDatosUsuarioLocal.Name = "TInfoEntornoCarpetaDatosUsuarioLocal"
        Me.TInfoEntornoCarpetaDatosUsuarioLocal.Size = New System.Drawing.Size(452, 20)
        Me.TInfoEntornoCarpetaDatosUsuarioLocal.TabIndex = 9
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(6, 178)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(104, 13)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "CarpetaDocumentos"
        '
        'TInfoEntornoCarpetaDocumentos
        '
        Me.TInfoEntornoCarpetaDocumentos.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TInfoEntornoCarpetaDocumentos.Location = New System.Drawing.Point(175, 175)
        Me.TInfoEntornoCarpetaDocumentos.Name = "TInfoEntornoCarpetaDocumentos"
        Me.TInfoEntornoCarpetaDocumentos.Size = New System.Drawing.Size(452, 20)
        Me.TInfoEntornoCarpetaDocumentos.TabIndex = 11
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(6, 153)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(117, 13)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "CarpetaDatosPrograma"
        '
        'TInfoEntornoCarpetaDatosPrograma
        '
        Me.TInfoEntornoCarpetaDatosPrograma.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TInfoEntornoCarpetaDatosPrograma.Location = New System.Drawing.Point(175, 150)
        Me.TInfoEntornoCarpetaDatosPrograma.Name = "TInfoEntornoCarpetaDatosPrograma"
        Me.TInfoEntornoCarpetaDatosPrograma.Size = New System.Drawing.Size(452, 20)
        Me.TInfoEntornoCarpetaDatosPrograma.TabIndex = 13
        '
        'TInfoEntornoCarpetaSistema
        '
        Me.TInfoEntornoCarpetaSistema.Location = New System.Drawing.Point(175, 201)
        Me.TInfoEntornoCarpetaSistema.Name = "TInfoEntornoCarpetaSistema"
        Me.TInfoEntornoCarpetaSistema.Size = New System.Drawing.Size(216, 20)
        Me.TInfoEntornoCarpetaSistema.TabIndex = 15
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(6, 204)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(81, 13)
        Me.Label8.TabIndex = 14
        Me.Label8.Text = "CarpetaSistema"
        '
        'TabEmail
        '
        Me.TabEmail.Controls.Add(Me.BEmail)
        Me.TabEmail.Controls.Add(Me.BEmailAuto)
        Me.TabEmail.Location = New System.Drawing.Point(4, 22)
        Me.TabEmail.Name = "TabEmail"
        Me.TabEmail.Padding = New System.Windows.Forms.Padding(3)
        Me.TabEmail.Size = New System.Drawing.Size(755, 520)
        Me.TabEmail.TabIndex = 1
        Me.TabEmail.Text = "Email"
        Me.TabEmail.UseVisualStyleBackColor = True
        '
        'TabAplicaciones
        '
        Me.TabAplicaciones.Controls.Add(Me.BEan)
        Me.TabAplicaciones.Controls.Add(Me.BCapturarImagenControl)
        Me.TabAplicaciones.Controls.Add(Me.MarqueeBC)
        Me.TabAplicaciones.Controls.Add(Me.Button3)
        Me.TabAplicaciones.Controls.Add(Me.BServicios)
        Me.TabAplicaciones.Controls.Add(Me.LJustificar)
        Me.TabAplicaciones.Controls.Add(Me.Button2)
        Me.TabAplicaciones.Controls.Add(Me.BPreguntarValores)
        Me.TabAplicaciones.Controls.Add(Me.BSeleccionBotones)
        Me.TabAplicaciones.Controls.Add(Me.Button1)
        Me.TabAplicaciones.Controls.Add(Me.BOperaciones)
        Me.TabAplicaciones.Controls.Add(Me.LOperaciones)
        Me.TabAplicaciones.Controls.Add(Me.TOperaciones)
        Me.TabAplicaciones.Controls.Add(Me.LLOperaciones)
        Me.TabAplicaciones.Controls.Add(Me.BSquare)
        Me.TabAplicaciones.Controls.Add(Me.ButtonEdit1)
        Me.TabAplicaciones.Controls.Add(Me.BSnap)
        Me.TabAplicaciones.Controls.Add(Me.BVisorPdf)
        Me.TabAplicaciones.Controls.Add(Me.GroupBox5)
        Me.TabAplicaciones.Controls.Add(Me.GrAppSistema)
        Me.TabAplicaciones.Controls.Add(Me.LEvalua)
        Me.TabAplicaciones.Controls.Add(Me.TEvalua)
        Me.TabAplicaciones.Controls.Add(Me.Label18)
        Me.TabAplicaciones.Controls.Add(Me.BNavegador)
        Me.TabAplicaciones.Controls.Add(Me.BCalculadora)
        Me.TabAplicaciones.Controls.Add(Me.BConversorValores)
        Me.TabAplicaciones.Location = New System.Drawing.Point(4, 22)
        Me.TabAplicaciones.Name = "TabAplicaciones"
        Me.TabAplicaciones.Size = New System.Drawing.Size(755, 520)
        Me.TabAplicaciones.TabIndex = 2
        Me.TabAplicaciones.Text = "Aplicaciones"
        Me.TabAplicaciones.UseVisualStyleBackColor = True
        '
        'BEan
        '
        Me.BEan.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BEan.Location = New System.Drawing.Point(18, 332)
        Me.BEan.Name = "BEan"
        Me.BEan.Size = New System.Drawing.Size(131, 32)
        Me.BEan.TabIndex = 43
        Me.BEan.Text = "EAN"
        Me.BEan.UseVisualStyleBackColor = True
        '
        'BCapturarImagenControl
        '
        Me.BCapturarImagenControl.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BCapturarImagenControl.Location = New System.Drawing.Point(376, 309)
        Me.BCapturarImagenControl.Name = "BCapturarImagenControl"
        Me.BCapturarImagenControl.Size = New System.Drawing.Size(152, 32)
        Me.BCapturarImagenControl.TabIndex = 42
        Me.BCapturarImagenControl.Text = "Capturar imagen de control"
        Me.BCapturarImagenControl.UseVisualStyleBackColor = True
        '
        'MarqueeBC
        '
        Me.MarqueeBC.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MarqueeBC.EditValue = 0
        Me.MarqueeBC.Location = New System.Drawing.Point(174, 410)
        Me.MarqueeBC.Name = "MarqueeBC"
        Me.MarqueeBC.Size = New System.Drawing.Size(309, 18)
        Me.MarqueeBC.TabIndex = 41
        '
        'Button3
        '
        Me.Button3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button3.Location = New System.Drawing.Point(174, 347)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(152, 32)
        Me.Button3.TabIndex = 40
        Me.Button3.Text = "Barra de progreso"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'BServicios
        '
        Me.BServicios.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BServicios.Location = New System.Drawing.Point(174, 105)
        Me.BServicios.Name = "BServicios"
        Me.BServicios.Size = New System.Drawing.Size(131, 32)
        Me.BServicios.TabIndex = 39
        Me.BServicios.Text = "Servicios"
        Me.BServicios.UseVisualStyleBackColor = True
        '
        'LJustificar
        '
        Me.LJustificar.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LJustificar.Location = New System.Drawing.Point(587, 15)
        Me.LJustificar.Name = "LJustificar"
        Me.LJustificar.Size = New System.Drawing.Size(152, 137)
        Me.LJustificar.TabIndex = 38
        '
        'Button2
        '
        Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button2.Location = New System.Drawing.Point(174, 309)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(152, 32)
        Me.Button2.TabIndex = 36
        Me.Button2.Text = "Archivo con un caracter"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'BPreguntarValores
        '
        Me.BPreguntarValores.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BPreguntarValores.Location = New System.Drawing.Point(18, 297)
        Me.BPreguntarValores.Name = "BPreguntarValores"
        Me.BPreguntarValores.Size = New System.Drawing.Size(131, 32)
        Me.BPreguntarValores.TabIndex = 35
        Me.BPreguntarValores.Text = "Preguntar valores"
        Me.BPreguntarValores.UseVisualStyleBackColor = True
        '
        'BSeleccionBotones
        '
        Me.BSeleccionBotones.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BSeleccionBotones.Location = New System.Drawing.Point(18, 262)
        Me.BSeleccionBotones.Name = "BSeleccionBotones"
        Me.BSeleccionBotones.Size = New System.Drawing.Size(131, 32)
        Me.BSeleccionBotones.TabIndex = 34
        Me.BSeleccionBotones.Text = "Seleccion botones"
        Me.BSeleccionBotones.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.Location = New System.Drawing.Point(18, 226)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(131, 32)
        Me.Button1.TabIndex = 24
        Me.Button1.Text = "XOR Checksum"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'BOperaciones
        '
        Me.BOperaciones.Location = New System.Drawing.Point(505, 46)
        Me.BOperaciones.Name = "BOperaciones"
        Me.BOperaciones.Size = New System.Drawing.Size(80, 23)
        Me.BOperaciones.TabIndex = 33
        Me.BOperaciones.Text = "Calcular"
        Me.BOperaciones.UseVisualStyleBackColor = True
        '
        'LOperaciones
        '
        Me.LOperaciones.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LOperaciones.AutoSize = True
        Me.LOperaciones.Location = New System.Drawing.Point(599, 51)
        Me.LOperaciones.Name = "LOperaciones"
        Me.LOperaciones.Size = New System.Drawing.Size(0, 13)
        Me.LOperaciones.TabIndex = 32
        '
        'TOperaciones
        '
        Me.TOperaciones.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TOperaciones.Location = New System.Drawing.Point(236, 48)
        Me.TOperaciones.Name = "TOperaciones"
        Me.TOperaciones.Size = New System.Drawing.Size(260, 20)
        Me.TOperaciones.TabIndex = 31
        '
        'LLOperaciones
        '
        Me.LLOperaciones.AutoSize = True
        Me.LLOperaciones.Location = New System.Drawing.Point(171, 51)
        Me.LLOperaciones.Name = "LLOperaciones"
        Me.LLOperaciones.Size = New System.Drawing.Size(63, 13)
        Me.LLOperaciones.TabIndex = 30
        Me.LLOperaciones.Text = "Op. cadena"
        '
        'BSquare
        '
        Me.BSquare.Location = New System.Drawing.Point(18, 190)
        Me.BSquare.Name = "BSquare"
        Me.BSquare.Size = New System.Drawing.Size(131, 32)
        Me.BSquare.TabIndex = 29
        Me.BSquare.Text = "Square"
        Me.BSquare.UseVisualStyleBackColor = True
        '
        'ButtonEdit1
        '
        Me.ButtonEdit1.Location = New System.Drawing.Point(236, 79)
        Me.ButtonEdit1.Name = "ButtonEdit1"
        Me.ButtonEdit1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.ButtonEdit1.Properties.Tag = "1234"
        Me.ButtonEdit1.Size = New System.Drawing.Size(100, 20)
        Me.ButtonEdit1.TabIndex = 28
        Me.ButtonEdit1.Tag = "1234"
        '
        'BSnap
        '
        Me.BSnap.Location = New System.Drawing.Point(18, 155)
        Me.BSnap.Name = "BSnap"
        Me.BSnap.Size = New System.Drawing.Size(131, 32)
        Me.BSnap.TabIndex = 27
        Me.BSnap.Text = "Snap"
        Me.BSnap.UseVisualStyleBackColor = True
        '
        'BVisorPdf
        '
        Me.BVisorPdf.Location = New System.Drawing.Point(18, 120)
        Me.BVisorPdf.Name = "BVisorPdf"
        Me.BVisorPdf.Size = New System.Drawing.Size(131, 32)
        Me.BVisorPdf.TabIndex = 26
        Me.BVisorPdf.Text = "Visor PDF"
        Me.BVisorPdf.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox5.Controls.Add(Me.BEjecutarShell)
        Me.GroupBox5.Controls.Add(Me.BEjecutarNet)
        Me.GroupBox5.Controls.Add(Me.BEjecutarArchivo)
        Me.GroupBox5.Controls.Add(Me.BEjecutar)
        Me.GroupBox5.Controls.Add(Me.TEjecutar)
        Me.GroupBox5.Controls.Add(Me.Label25)
        Me.GroupBox5.Location = New System.Drawing.Point(174, 161)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(451, 100)
        Me.GroupBox5.TabIndex = 25
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Ejecutar aplicación o archivo"
        '
        'BEjecutarShell
        '
        Me.BEjecutarShell.Location = New System.Drawing.Point(296, 57)
        Me.BEjecutarShell.Name = "BEjecutarShell"
        Me.BEjecutarShell.Size = New System.Drawing.Size(111, 23)
        Me.BEjecutarShell.TabIndex = 28
        Me.BEjecutarShell.Text = "Shell"
        Me.BEjecutarShell.UseVisualStyleBackColor = True
        '
        'BEjecutarNet
        '
        Me.BEjecutarNet.Location = New System.Drawing.Point(179, 57)
        Me.BEjecutarNet.Name = "BEjecutarNet"
        Me.BEjecutarNet.Size = New System.Drawing.Size(111, 23)
        Me.BEjecutarNet.TabIndex = 27
        Me.BEjecutarNet.Text = "Ejecutar .NET"
        Me.BEjecutarNet.UseVisualStyleBackColor = True
        '
        'BEjecutarArchivo
        '
        Me.BEjecutarArchivo.Location = New System.Drawing.Point(62, 57)
        Me.BEjecutarArchivo.Name = "BEjecutarArchivo"
        Me.BEjecutarArchivo.Size = New System.Drawing.Size(111, 23)
        Me.BEjecutarArchivo.TabIndex = 26
        Me.BEjecutarArchivo.Text = "Ejecutar"
        Me.BEjecutarArchivo.UseVisualStyleBackColor = True
        '
        'BEjecutar
        '
        Me.BEjecutar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BEjecutar.Location = New System.Drawing.Point(413, 30)
        Me.BEjecutar.Name = "BEjecutar"
        Me.BEjecutar.Size = New System.Drawing.Size(33, 20)
        Me.BEjecutar.TabIndex = 25
        Me.BEjecutar.Text = "..."
        Me.BEjecutar.UseVisualStyleBackColor = True
        '
        'TEjecutar
        '
        Me.TEjecutar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TEjecutar.Location = New System.Drawing.Point(62, 31)
        Me.TEjecutar.Name = "TEjecutar"
        Me.TEjecutar.Size = New System.Drawing.Size(349, 20)
        Me.TEjecutar.TabIndex = 24
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(10, 34)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(46, 13)
        Me.Label25.TabIndex = 23
        Me.Label25.Text = "Ejecutar"
        '
        'GrAppSistema
        '
        Me.GrAppSistema.Controls.Add(Me.BPuertosSerie)
        Me.GrAppSistema.Controls.Add(Me.BBloquearWindows)
        Me.GrAppSistema.Controls.Add(Me.BApagar)
        Me.GrAppSistema.Location = New System.Drawing.Point(18, 382)
        Me.GrAppSistema.Name = "GrAppSistema"
        Me.GrAppSistema.Size = New System.Drawing.Size(131, 123)
        Me.GrAppSistema.TabIndex = 22
        Me.GrAppSistema.TabStop = False
        Me.GrAppSistema.Text = "Sistema"
        '
        'BPuertosSerie
        '
        Me.BPuertosSerie.Location = New System.Drawing.Point(9, 86)
        Me.BPuertosSerie.Name = "BPuertosSerie"
        Me.BPuertosSerie.Size = New System.Drawing.Size(111, 23)
        Me.BPuertosSerie.TabIndex = 22
        Me.BPuertosSerie.Text = "Puertos serie"
        Me.BPuertosSerie.UseVisualStyleBackColor = True
        '
        'BBloquearWindows
        '
        Me.BBloquearWindows.Location = New System.Drawing.Point(9, 28)
        Me.BBloquearWindows.Name = "BBloquearWindows"
        Me.BBloquearWindows.Size = New System.Drawing.Size(111, 23)
        Me.BBloquearWindows.TabIndex = 21
        Me.BBloquearWindows.Text = "Bloquear"
        Me.BBloquearWindows.UseVisualStyleBackColor = True
        '
        'BApagar
        '
        Me.BApagar.Location = New System.Drawing.Point(9, 57)
        Me.BApagar.Name = "BApagar"
        Me.BApagar.Size = New System.Drawing.Size(111, 23)
        Me.BApagar.TabIndex = 20
        Me.BApagar.Text = "Apagar Windows"
        Me.BApagar.UseVisualStyleBackColor = True
        '
        'LEvalua
        '
        Me.LEvalua.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LEvalua.AutoSize = True
        Me.LEvalua.Location = New System.Drawing.Point(502, 25)
        Me.LEvalua.Name = "LEvalua"
        Me.LEvalua.Size = New System.Drawing.Size(13, 13)
        Me.LEvalua.TabIndex = 11
        Me.LEvalua.Text = "0"
        '
        'TEvalua
        '
        Me.TEvalua.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TEvalua.Location = New System.Drawing.Point(236, 22)
        Me.TEvalua.Name = "TEvalua"
        Me.TEvalua.Size = New System.Drawing.Size(260, 20)
        Me.TEvalua.TabIndex = 10
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(171, 25)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(40, 13)
        Me.Label18.TabIndex = 9
        Me.Label18.Text = "Evalua"
        '
        'BNavegador
        '
        Me.BNavegador.Location = New System.Drawing.Point(18, 50)
        Me.BNavegador.Name = "BNavegador"
        Me.BNavegador.Size = New System.Drawing.Size(131, 32)
        Me.BNavegador.TabIndex = 3
        Me.BNavegador.Text = "Navegador"
        Me.BNavegador.UseVisualStyleBackColor = True
        '
        'BCalculadora
        '
        Me.BCalculadora.Location = New System.Drawing.Point(18, 15)
        Me.BCalculadora.Name = "BCalculadora"
        Me.BCalculadora.Size = New System.Drawing.Size(131, 32)
        Me.BCalculadora.TabIndex = 2
        Me.BCalculadora.Text = "Calculadora"
        Me.BCalculadora.UseVisualStyleBackColor = True
        '
        'TabSql
        '
        Me.TabSql.Controls.Add(Me.GrSqlDescomponer)
        Me.TabSql.Location = New System.Drawing.Point(4, 22)
        Me.TabSql.Name = "TabSql"
        Me.TabSql.Size = New System.Drawing.Size(755, 520)
        Me.TabSql.TabIndex = 3
        Me.TabSql.Text = "Sql"
        Me.TabSql.UseVisualStyleBackColor = True
        '
        'GrSqlDescomponer
        '
        Me.GrSqlDescomponer.Controls.Add(Me.Label23)
        Me.GrSqlDescomponer.Controls.Add(Me.TSqlOrden)
        Me.GrSqlDescomponer.Controls.Add(Me.Label22)
        Me.GrSqlDescomponer.Controls.Add(Me.TSqlAgrupacion)
        Me.GrSqlDescomponer.Controls.Add(Me.Label21)
        Me.GrSqlDescomponer.Controls.Add(Me.TSqlCondicion)
        Me.GrSqlDescomponer.Controls.Add(Me.Label19)
        Me.GrSqlDescomponer.Controls.Add(Me.TSqlTablas)
        Me.GrSqlDescomponer.Controls.Add(Me.Label16)
        Me.GrSqlDescomponer.Controls.Add(Me.TSqlCampos)
        Me.GrSqlDescomponer.Controls.Add(Me.Label10)
        Me.GrSqlDescomponer.Controls.Add(Me.TSqlDescomponer)
        Me.GrSqlDescomponer.Location = New System.Drawing.Point(13, 12)
        Me.GrSqlDescomponer.Name = "GrSqlDescomponer"
        Me.GrSqlDescomponer.Size = New System.Drawing.Size(620, 313)
        Me.GrSqlDescomponer.TabIndex = 0
        Me.GrSqlDescomponer.TabStop = False
        Me.GrSqlDescomponer.Text = "Descomponer instrucción SQL"
        '
        'Label23
        '
        Me.Label23.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(6, 289)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(36, 13)
        Me.Label23.TabIndex = 16
        Me.Label23.Text = "Orden"
        '
        'TSqlOrden
        '
        Me.TSqlOrden.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TSqlOrden.Location = New System.Drawing.Point(95, 286)
        Me.TSqlOrden.Name = "TSqlOrden"
        Me.TSqlOrden.Size = New System.Drawing.Size(519, 20)
        Me.TSqlOrden.TabIndex = 17
        '
        'Label22
        '
        Me.Label22.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(6, 263)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(61, 13)
        Me.Label22.TabIndex = 14
        Me.Label22.Text = "Agrupación"
        '
        'TSqlAgrupacion
        '
        Me.TSqlAgrupacion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TSqlAgrupacion.Location = New System.Drawing.Point(95, 260)
        Me.TSqlAgrupacion.Name = "TSqlAgrupacion"
        Me.TSqlAgrupacion.Size = New System.Drawing.Size(519, 20)
        Me.TSqlAgrupacion.TabIndex = 15
        '
        'Label21
        '
        Me.Label21.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(6, 237)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(54, 13)
        Me.Label21.TabIndex = 12
        Me.Label21.Text = "Condición"
        '
        'TSqlCondicion
        '
        Me.TSqlCondicion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TSqlCondicion.Location = New System.Drawing.Point(95, 234)
        Me.TSqlCondicion.Name = "TSqlCondicion"
        Me.TSqlCondicion.Size = New System.Drawing.Size(519, 20)
        Me.TSqlCondicion.TabIndex = 13
        '
        'Label19
        '
        Me.Label19.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(6, 211)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(39, 13)
        Me.Label19.TabIndex = 10
        Me.Label19.Text = "Tablas"
        '
        'TSqlTablas
        '
        Me.TSqlTablas.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TSqlTablas.Location = New System.Drawing.Point(95, 208)
        Me.TSqlTablas.Name = "TSqlTablas"
        Me.TSqlTablas.Size = New System.Drawing.Size(519, 20)
        Me.TSqlTablas.TabIndex = 11
        '
        'Label16
        '
        Me.Label16.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(6, 185)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(45, 13)
        Me.Label16.TabIndex = 8
        Me.Label16.Text = "Campos"
        '
        'TSqlCampos
        '
        Me.TSqlCampos.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TSqlCampos.Location = New System.Drawing.Point(95, 182)
        Me.TSqlCampos.Name = "TSqlCampos"
        Me.TSqlCampos.Size = New System.Drawing.Size(519, 20)
        Me.TSqlCampos.TabIndex = 9
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(6, 25)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(83, 13)
        Me.Label10.TabIndex = 6
        Me.Label10.Text = "Instrucción SQL"
        '
        'TSqlDescomponer
        '
        Me.TSqlDescomponer.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TSqlDescomponer.Location = New System.Drawing.Point(95, 22)
        Me.TSqlDescomponer.Multiline = True
        Me.TSqlDescomponer.Name = "TSqlDescomponer"
        Me.TSqlDescomponer.Size = New System.Drawing.Size(519, 154)
        Me.TSqlDescomponer.TabIndex = 7
        '
        'TabPageTestControles
        '
        Me.TabPageTestControles.Controls.Add(Me.LabelControl1)
        Me.TabPageTestControles.Controls.Add(Me.SimpleButton1)
        Me.TabPageTestControles.Controls.Add(Me.BCargarImagenesStr)
        Me.TabPageTestControles.Controls.Add(Me.BHash)
        Me.TabPageTestControles.Controls.Add(Me.TabControl3)
        Me.TabPageTestControles.Controls.Add(Me.GrNumeroEnLetra)
        Me.TabPageTestControles.Controls.Add(Me.BTest_SW_DaraMensaje)
        Me.TabPageTestControles.Location = New System.Drawing.Point(4, 22)
        Me.TabPageTestControles.Name = "TabPageTestControles"
        Me.TabPageTestControles.Size = New System.Drawing.Size(755, 520)
        Me.TabPageTestControles.TabIndex = 6
        Me.TabPageTestControles.Text = "Test controles"
        Me.TabPageTestControles.UseVisualStyleBackColor = True
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(175, 55)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(66, 13)
        Me.LabelControl1.TabIndex = 40
        Me.LabelControl1.Text = "LabelControl1"
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Location = New System.Drawing.Point(125, 50)
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(44, 40)
        Me.SimpleButton1.TabIndex = 39
        '
        'BCargarImagenesStr
        '
        Me.BCargarImagenesStr.Location = New System.Drawing.Point(15, 96)
        Me.BCargarImagenesStr.Name = "BCargarImagenesStr"
        Me.BCargarImagenesStr.Size = New System.Drawing.Size(185, 39)
        Me.BCargarImagenesStr.TabIndex = 38
        Me.BCargarImagenesStr.Text = "Cargar Imagenes STR"
        Me.BCargarImagenesStr.UseVisualStyleBackColor = True
        '
        'BHash
        '
        Me.BHash.Location = New System.Drawing.Point(15, 50)
        Me.BHash.Name = "BHash"
        Me.BHash.Size = New System.Drawing.Size(104, 35)
        Me.BHash.TabIndex = 37
        Me.BHash.Text = "Hash"
        Me.BHash.UseVisualStyleBackColor = True
        '
        'TabControl3
        '
        Me.TabControl3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl3.Controls.Add(Me.TabPage1)
        Me.TabControl3.Controls.Add(Me.TabControles)
        Me.TabControl3.Location = New System.Drawing.Point(11, 155)
        Me.TabControl3.Name = "TabControl3"
        Me.TabControl3.SelectedIndex = 0
        Me.TabControl3.Size = New System.Drawing.Size(591, 349)
        Me.TabControl3.TabIndex = 36
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.LVentana)
        Me.TabPage1.Controls.Add(Me.BVentana)
        Me.TabPage1.Controls.Add(Me.BMFecha)
        Me.TabPage1.Controls.Add(Me.TMFecha)
        Me.TabPage1.Controls.Add(Me.GroupBox13)
        Me.TabPage1.Controls.Add(Me.Label45)
        Me.TabPage1.Controls.Add(Me.TFecha)
        Me.TabPage1.Controls.Add(Me.BFecha)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(583, 323)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Ejecutar"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'LVentana
        '
        Me.LVentana.AutoSize = True
        Me.LVentana.Location = New System.Drawing.Point(249, 12)
        Me.LVentana.Name = "LVentana"
        Me.LVentana.Size = New System.Drawing.Size(59, 13)
        Me.LVentana.TabIndex = 23
        Me.LVentana.Text = "Ventana...."
        '
        'BVentana
        '
        Me.BVentana.Location = New System.Drawing.Point(93, 6)
        Me.BVentana.Name = "BVentana"
        Me.BVentana.Size = New System.Drawing.Size(150, 23)
        Me.BVentana.TabIndex = 22
        Me.BVentana.Text = "Capturar ventana"
        Me.BVentana.UseVisualStyleBackColor = True
        '
        'BMFecha
        '
        Me.BMFecha.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BMFecha.Location = New System.Drawing.Point(216, 96)
        Me.BMFecha.Name = "BMFecha"
        Me.BMFecha.Size = New System.Drawing.Size(70, 23)
        Me.BMFecha.TabIndex = 21
        Me.BMFecha.Text = "Calendario"
        Me.BMFecha.UseVisualStyleBackColor = True
        '
        'TMFecha
        '
        Me.TMFecha.Location = New System.Drawing.Point(93, 98)
        Me.TMFecha.Name = "TMFecha"
        Me.TMFecha.Size = New System.Drawing.Size(121, 20)
        Me.TMFecha.TabIndex = 20
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.LInputBoxTexto)
        Me.GroupBox13.Controls.Add(Me.BInputBoxFecha)
        Me.GroupBox13.Controls.Add(Me.BInputBoxNumero)
        Me.GroupBox13.Controls.Add(Me.BInputBoxTexto)
        Me.GroupBox13.Location = New System.Drawing.Point(93, 154)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(342, 51)
        Me.GroupBox13.TabIndex = 16
        Me.GroupBox13.TabStop = False
        Me.GroupBox13.Text = "Input box"
        '
        'LInputBoxTexto
        '
        Me.LInputBoxTexto.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LInputBoxTexto.Location = New System.Drawing.Point(6, 21)
        Me.LInputBoxTexto.Name = "LInputBoxTexto"
        Me.LInputBoxTexto.Size = New System.Drawing.Size(99, 20)
        Me.LInputBoxTexto.TabIndex = 15
        '
        'BInputBoxFecha
        '
        Me.BInputBoxFecha.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BInputBoxFecha.Location = New System.Drawing.Point(263, 19)
        Me.BInputBoxFecha.Name = "BInputBoxFecha"
        Me.BInputBoxFecha.Size = New System.Drawing.Size(70, 23)
        Me.BInputBoxFecha.TabIndex = 14
        Me.BInputBoxFecha.Text = "Fecha"
        Me.BInputBoxFecha.UseVisualStyleBackColor = True
        '
        'BInputBoxNumero
        '
        Me.BInputBoxNumero.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BInputBoxNumero.Location = New System.Drawing.Point(187, 19)
        Me.BInputBoxNumero.Name = "BInputBoxNumero"
        Me.BInputBoxNumero.Size = New System.Drawing.Size(70, 23)
        Me.BInputBoxNumero.TabIndex = 13
        Me.BInputBoxNumero.Text = "Número"
        Me.BInputBoxNumero.UseVisualStyleBackColor = True
        '
        'BInputBoxTexto
        '
        Me.BInputBoxTexto.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BInputBoxTexto.Location = New System.Drawing.Point(111, 19)
        Me.BInputBoxTexto.Name = "BInputBoxTexto"
        Me.BInputBoxTexto.Size = New System.Drawing.Size(70, 23)
        Me.BInputBoxTexto.TabIndex = 12
        Me.BInputBoxTexto.Text = "Texto"
        Me.BInputBoxTexto.UseVisualStyleBackColor = True
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(3, 75)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(57, 13)
        Me.Label45.TabIndex = 13
        Me.Label45.Text = "Calendario"
        '
        'TFecha
        '
        Me.TFecha.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TFecha.Location = New System.Drawing.Point(93, 72)
        Me.TFecha.Name = "TFecha"
        Me.TFecha.Size = New System.Drawing.Size(121, 20)
        Me.TFecha.TabIndex = 12
        '
        'BFecha
        '
        Me.BFecha.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BFecha.Location = New System.Drawing.Point(216, 70)
        Me.BFecha.Name = "BFecha"
        Me.BFecha.Size = New System.Drawing.Size(70, 23)
        Me.BFecha.TabIndex = 11
        Me.BFecha.Text = "Calendario"
        Me.BFecha.UseVisualStyleBackColor = True
        '
        'TabControles
        '
        Me.TabControles.Controls.Add(Me.TabControl4)
        Me.TabControles.Location = New System.Drawing.Point(4, 22)
        Me.TabControles.Name = "TabControles"
        Me.TabControles.Padding = New System.Windows.Forms.Padding(3)
        Me.TabControles.Size = New System.Drawing.Size(583, 323)
        Me.TabControles.TabIndex = 1
        Me.TabControles.Text = "Controles"
        Me.TabControles.UseVisualStyleBackColor = True
        '
        'TabControl4
        '
        Me.TabControl4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl4.Controls.Add(Me.TabVarios)
        Me.TabControl4.Controls.Add(Me.TabLv)
        Me.TabControl4.Location = New System.Drawing.Point(6, 6)
        Me.TabControl4.Name = "TabControl4"
        Me.TabControl4.SelectedIndex = 0
        Me.TabControl4.Size = New System.Drawing.Size(571, 311)
        Me.TabControl4.TabIndex = 3
        '
        'TabVarios
        '
        Me.TabVarios.Controls.Add(Me.BTextoEntreTexto)
        Me.TabVarios.Controls.Add(Me.TSufijo)
        Me.TabVarios.Controls.Add(Me.TPrefijo)
        Me.TabVarios.Controls.Add(Me.Label47)
        Me.TabVarios.Controls.Add(Me.TCadenaTexto)
        Me.TabVarios.Controls.Add(Me.ComboBox1)
        Me.TabVarios.Controls.Add(Me.BSituarCombo)
        Me.TabVarios.Controls.Add(Me.Label46)
        Me.TabVarios.Location = New System.Drawing.Point(4, 22)
        Me.TabVarios.Name = "TabVarios"
        Me.TabVarios.Padding = New System.Windows.Forms.Padding(3)
        Me.TabVarios.Size = New System.Drawing.Size(563, 285)
        Me.TabVarios.TabIndex = 0
        Me.TabVarios.Text = "Varios"
        Me.TabVarios.UseVisualStyleBackColor = True
        '
        'BTextoEntreTexto
        '
        Me.BTextoEntreTexto.Location = New System.Drawing.Point(346, 76)
        Me.BTextoEntreTexto.Name = "BTextoEntreTexto"
        Me.BTextoEntreTexto.Size = New System.Drawing.Size(80, 23)
        Me.BTextoEntreTexto.TabIndex = 21
        Me.BTextoEntreTexto.Text = "Texto"
        Me.BTextoEntreTexto.UseVisualStyleBackColor = True
        '
        'TSufijo
        '
        Me.TSufijo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TSufijo.Location = New System.Drawing.Point(304, 78)
        Me.TSufijo.Name = "TSufijo"
        Me.TSufijo.Size = New System.Drawing.Size(36, 20)
        Me.TSufijo.TabIndex = 20
        Me.TSufijo.Text = ">>"
        '
        'TPrefijo
        '
        Me.TPrefijo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TPrefijo.Location = New System.Drawing.Point(262, 78)
        Me.TPrefijo.Name = "TPrefijo"
        Me.TPrefijo.Size = New System.Drawing.Size(36, 20)
        Me.TPrefijo.TabIndex = 19
        Me.TPrefijo.Text = "<<"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(24, 81)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(87, 13)
        Me.Label47.TabIndex = 18
        Me.Label47.Text = "Texto entre texto"
        '
        'TCadenaTexto
        '
        Me.TCadenaTexto.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TCadenaTexto.Location = New System.Drawing.Point(127, 78)
        Me.TCadenaTexto.Name = "TCadenaTexto"
        Me.TCadenaTexto.Size = New System.Drawing.Size(129, 20)
        Me.TCadenaTexto.TabIndex = 17
        Me.TCadenaTexto.Text = "<<aaa<<bbb>>ccc>>"
        '
        'ComboBox1
        '
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(99, 28)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(121, 21)
        Me.ComboBox1.TabIndex = 0
        '
        'BSituarCombo
        '
        Me.BSituarCombo.Location = New System.Drawing.Point(226, 28)
        Me.BSituarCombo.Name = "BSituarCombo"
        Me.BSituarCombo.Size = New System.Drawing.Size(114, 23)
        Me.BSituarCombo.TabIndex = 2
        Me.BSituarCombo.Text = "Situar combo"
        Me.BSituarCombo.UseVisualStyleBackColor = True
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(24, 31)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(69, 13)
        Me.Label46.TabIndex = 1
        Me.Label46.Text = "Situar combo"
        '
        'TabLv
        '
        Me.TabLv.Controls.Add(Me.BLeerLayout)
        Me.TabLv.Controls.Add(Me.BGuardarLayout)
        Me.TabLv.Controls.Add(Me.BLvBajar)
        Me.TabLv.Controls.Add(Me.BLvSubir)
        Me.TabLv.Controls.Add(Me.BLvCopiar)
        Me.TabLv.Controls.Add(Me.LV)
        Me.TabLv.Controls.Add(Me.BLvSeleccion)
        Me.TabLv.Location = New System.Drawing.Point(4, 22)
        Me.TabLv.Name = "TabLv"
        Me.TabLv.Padding = New System.Windows.Forms.Padding(3)
        Me.TabLv.Size = New System.Drawing.Size(563, 285)
        Me.TabLv.TabIndex = 1
        Me.TabLv.Text = "LV"
        Me.TabLv.UseVisualStyleBackColor = True
        '
        'BLeerLayout
        '
        Me.BLeerLayout.Location = New System.Drawing.Point(409, 23)
        Me.BLeerLayout.Name = "BLeerLayout"
        Me.BLeerLayout.Size = New System.Drawing.Size(99, 23)
        Me.BLeerLayout.TabIndex = 6
        Me.BLeerLayout.Text = "Leer layout"
        Me.BLeerLayout.UseVisualStyleBackColor = True
        '
        'BGuardarLayout
        '
        Me.BGuardarLayout.Location = New System.Drawing.Point(409, 1)
        Me.BGuardarLayout.Name = "BGuardarLayout"
        Me.BGuardarLayout.Size = New System.Drawing.Size(99, 23)
        Me.BGuardarLayout.TabIndex = 5
        Me.BGuardarLayout.Text = "Guardar layout"
        Me.BGuardarLayout.UseVisualStyleBackColor = True
        '
        'BLvBajar
        '
        Me.BLvBajar.Location = New System.Drawing.Point(305, 23)
        Me.BLvBajar.Name = "BLvBajar"
        Me.BLvBajar.Size = New System.Drawing.Size(80, 23)
        Me.BLvBajar.TabIndex = 4
        Me.BLvBajar.Text = "Bajar"
        Me.BLvBajar.UseVisualStyleBackColor = True
        '
        'BLvSubir
        '
        Me.BLvSubir.Location = New System.Drawing.Point(305, 1)
        Me.BLvSubir.Name = "BLvSubir"
        Me.BLvSubir.Size = New System.Drawing.Size(80, 23)
        Me.BLvSubir.TabIndex = 3
        Me.BLvSubir.Text = "Subir"
        Me.BLvSubir.UseVisualStyleBackColor = True
        '
        'BLvCopiar
        '
        Me.BLvCopiar.Location = New System.Drawing.Point(113, 21)
        Me.BLvCopiar.Name = "BLvCopiar"
        Me.BLvCopiar.Size = New System.Drawing.Size(80, 23)
        Me.BLvCopiar.TabIndex = 2
        Me.BLvCopiar.Text = "Copiar"
        Me.BLvCopiar.UseVisualStyleBackColor = True
        '
        'LV
        '
        Me.LV.AllowColumnReorder = True
        Me.LV.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LV.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5})
        Me.LV.FullRowSelect = True
        Me.LV.GridLines = True
        Me.LV.HideSelection = False
        Me.LV.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem1, ListViewItem2, ListViewItem3})
        Me.LV.Location = New System.Drawing.Point(6, 47)
        Me.LV.Name = "LV"
        Me.LV.Size = New System.Drawing.Size(555, 235)
        Me.LV.TabIndex = 0
        Me.LV.UseCompatibleStateImageBehavior = False
        Me.LV.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Id"
        Me.ColumnHeader1.Width = 112
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Código"
        Me.ColumnHeader2.Width = 84
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Nombre"
        Me.ColumnHeader3.Width = 141
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Valor"
        Me.ColumnHeader4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader4.Width = 100
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Fecha"
        Me.ColumnHeader5.Width = 84
        '
        'BLvSeleccion
        '
        Me.BLvSeleccion.Location = New System.Drawing.Point(6, 21)
        Me.BLvSeleccion.Name = "BLvSeleccion"
        Me.BLvSeleccion.Size = New System.Drawing.Size(80, 23)
        Me.BLvSeleccion.TabIndex = 1
        Me.BLvSeleccion.Text = "Selección"
        Me.BLvSeleccion.UseVisualStyleBackColor = True
        '
        'GrNumeroEnLetra
        '
        Me.GrNumeroEnLetra.Controls.Add(Me.LNumeroALetra)
        Me.GrNumeroEnLetra.Controls.Add(Me.Label43)
        Me.GrNumeroEnLetra.Controls.Add(Me.TNumeroDecimales)
        Me.GrNumeroEnLetra.Controls.Add(Me.CoIdioma)
        Me.GrNumeroEnLetra.Controls.Add(Me.TNumeroALetra)
        Me.GrNumeroEnLetra.Controls.Add(Me.Label44)
        Me.GrNumeroEnLetra.Location = New System.Drawing.Point(231, 21)
        Me.GrNumeroEnLetra.Name = "GrNumeroEnLetra"
        Me.GrNumeroEnLetra.Size = New System.Drawing.Size(501, 128)
        Me.GrNumeroEnLetra.TabIndex = 35
        Me.GrNumeroEnLetra.TabStop = False
        Me.GrNumeroEnLetra.Text = "Número en letra"
        '
        'LNumeroALetra
        '
        Me.LNumeroALetra.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LNumeroALetra.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LNumeroALetra.Location = New System.Drawing.Point(9, 50)
        Me.LNumeroALetra.Name = "LNumeroALetra"
        Me.LNumeroALetra.Size = New System.Drawing.Size(486, 64)
        Me.LNumeroALetra.TabIndex = 20
        '
        'Label43
        '
        Me.Label43.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(258, 26)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(69, 13)
        Me.Label43.TabIndex = 19
        Me.Label43.Text = "Nº decimales"
        '
        'TNumeroDecimales
        '
        Me.TNumeroDecimales.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TNumeroDecimales.Location = New System.Drawing.Point(333, 23)
        Me.TNumeroDecimales.Name = "TNumeroDecimales"
        Me.TNumeroDecimales.Size = New System.Drawing.Size(38, 20)
        Me.TNumeroDecimales.TabIndex = 18
        Me.TNumeroDecimales.Text = "0"
        '
        'CoIdioma
        '
        Me.CoIdioma.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CoIdioma.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoIdioma.FormattingEnabled = True
        Me.CoIdioma.Location = New System.Drawing.Point(374, 22)
        Me.CoIdioma.Name = "CoIdioma"
        Me.CoIdioma.Size = New System.Drawing.Size(121, 21)
        Me.CoIdioma.TabIndex = 17
        '
        'TNumeroALetra
        '
        Me.TNumeroALetra.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TNumeroALetra.Location = New System.Drawing.Point(56, 23)
        Me.TNumeroALetra.Name = "TNumeroALetra"
        Me.TNumeroALetra.Size = New System.Drawing.Size(196, 20)
        Me.TNumeroALetra.TabIndex = 16
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(6, 26)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(44, 13)
        Me.Label44.TabIndex = 15
        Me.Label44.Text = "Número"
        '
        'BTest_SW_DaraMensaje
        '
        Me.BTest_SW_DaraMensaje.Location = New System.Drawing.Point(14, 21)
        Me.BTest_SW_DaraMensaje.Name = "BTest_SW_DaraMensaje"
        Me.BTest_SW_DaraMensaje.Size = New System.Drawing.Size(186, 23)
        Me.BTest_SW_DaraMensaje.TabIndex = 34
        Me.BTest_SW_DaraMensaje.Text = "SW.Utils.DarMensaje"
        Me.BTest_SW_DaraMensaje.UseVisualStyleBackColor = True
        Me.BTest_SW_DaraMensaje.Visible = False
        '
        'TabTcpIp
        '
        Me.TabTcpIp.Controls.Add(Me.TabCTCP)
        Me.TabTcpIp.Location = New System.Drawing.Point(4, 22)
        Me.TabTcpIp.Name = "TabTcpIp"
        Me.TabTcpIp.Size = New System.Drawing.Size(755, 520)
        Me.TabTcpIp.TabIndex = 5
        Me.TabTcpIp.Text = "TCP/IP"
        Me.TabTcpIp.UseVisualStyleBackColor = True
        '
        'TabCTCP
        '
        Me.TabCTCP.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabCTCP.Controls.Add(Me.TabConexionTecpIp)
        Me.TabCTCP.Controls.Add(Me.TabClienteTcpIp)
        Me.TabCTCP.Controls.Add(Me.TabAgenteTcpIp)
        Me.TabCTCP.Location = New System.Drawing.Point(14, 13)
        Me.TabCTCP.Name = "TabCTCP"
        Me.TabCTCP.SelectedIndex = 0
        Me.TabCTCP.Size = New System.Drawing.Size(725, 489)
        Me.TabCTCP.TabIndex = 0
        '
        'TabConexionTecpIp
        '
        Me.TabConexionTecpIp.Controls.Add(Me.TConexionTcpContenido)
        Me.TabConexionTecpIp.Controls.Add(Me.GroupBox8)
        Me.TabConexionTecpIp.Location = New System.Drawing.Point(4, 22)
        Me.TabConexionTecpIp.Name = "TabConexionTecpIp"
        Me.TabConexionTecpIp.Size = New System.Drawing.Size(717, 463)
        Me.TabConexionTecpIp.TabIndex = 2
        Me.TabConexionTecpIp.Text = "Conexión TCP/IP"
        Me.TabConexionTecpIp.UseVisualStyleBackColor = True
        '
        'TConexionTcpContenido
        '
        Me.TConexionTcpContenido.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.TConexionTcpContenido.Location = New System.Drawing.Point(6, 78)
        Me.TConexionTcpContenido.MaxLength = 0
        Me.TConexionTcpContenido.Multiline = True
        Me.TConexionTcpContenido.Name = "TConexionTcpContenido"
        Me.TConexionTcpContenido.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TConexionTcpContenido.Size = New System.Drawing.Size(705, 375)
        Me.TConexionTcpContenido.TabIndex = 2
        '
        'GroupBox8
        '
        Me.GroupBox8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox8.Controls.Add(Me.LConexionTcpInfo)
        Me.GroupBox8.Controls.Add(Me.BConexionTcpCerrar)
        Me.GroupBox8.Controls.Add(Me.TConexionTcpArchivo)
        Me.GroupBox8.Controls.Add(Me.Label39)
        Me.GroupBox8.Controls.Add(Me.BConexionTcpAbrir)
        Me.GroupBox8.Controls.Add(Me.TConexionTcpPuerto)
        Me.GroupBox8.Controls.Add(Me.Label40)
        Me.GroupBox8.Controls.Add(Me.TConexionTcpIp)
        Me.GroupBox8.Controls.Add(Me.Label41)
        Me.GroupBox8.Location = New System.Drawing.Point(6, 2)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(705, 70)
        Me.GroupBox8.TabIndex = 1
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Datos"
        '
        'LConexionTcpInfo
        '
        Me.LConexionTcpInfo.AutoSize = True
        Me.LConexionTcpInfo.Location = New System.Drawing.Point(427, 42)
        Me.LConexionTcpInfo.Name = "LConexionTcpInfo"
        Me.LConexionTcpInfo.Size = New System.Drawing.Size(16, 13)
        Me.LConexionTcpInfo.TabIndex = 38
        Me.LConexionTcpInfo.Text = "..."
        '
        'BConexionTcpCerrar
        '
        Me.BConexionTcpCerrar.Enabled = False
        Me.BConexionTcpCerrar.Location = New System.Drawing.Point(577, 10)
        Me.BConexionTcpCerrar.Name = "BConexionTcpCerrar"
        Me.BConexionTcpCerrar.Size = New System.Drawing.Size(97, 23)
        Me.BConexionTcpCerrar.TabIndex = 37
        Me.BConexionTcpCerrar.Text = "Cerrar conexión"
        Me.BConexionTcpCerrar.UseVisualStyleBackColor = True
        '
        'TConexionTcpArchivo
        '
        Me.TConexionTcpArchivo.Enabled = False
        Me.TConexionTcpArchivo.Location = New System.Drawing.Point(88, 39)
        Me.TConexionTcpArchivo.Name = "TConexionTcpArchivo"
        Me.TConexionTcpArchivo.Size = New System.Drawing.Size(288, 20)
        Me.TConexionTcpArchivo.TabIndex = 36
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(39, 42)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(43, 13)
        Me.Label39.TabIndex = 35
        Me.Label39.Text = "Archivo"
        '
        'BConexionTcpAbrir
        '
        Me.BConexionTcpAbrir.Location = New System.Drawing.Point(430, 11)
        Me.BConexionTcpAbrir.Name = "BConexionTcpAbrir"
        Me.BConexionTcpAbrir.Size = New System.Drawing.Size(126, 23)
        Me.BConexionTcpAbrir.TabIndex = 34
        Me.BConexionTcpAbrir.Text = "Abrir conexión "
        Me.BConexionTcpAbrir.UseVisualStyleBackColor = True
        '
        'TConexionTcpPuerto
        '
        Me.TConexionTcpPuerto.Location = New System.Drawing.Point(276, 13)
        Me.TConexionTcpPuerto.Name = "TConexionTcpPuerto"
        Me.TConexionTcpPuerto.Size = New System.Drawing.Size(100, 20)
        Me.TConexionTcpPuerto.TabIndex = 4
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(232, 16)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(38, 13)
        Me.Label40.TabIndex = 3
        Me.Label40.Text = "Puerto"
        '
        'TConexionTcpIp
        '
        Me.TConexionTcpIp.Location = New System.Drawing.Point(88, 13)
        Me.TConexionTcpIp.Name = "TConexionTcpIp"
        Me.TConexionTcpIp.Size = New System.Drawing.Size(100, 20)
        Me.TConexionTcpIp.TabIndex = 2
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(65, 16)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(17, 13)
        Me.Label41.TabIndex = 1
        Me.Label41.Text = "IP"
        '
        'TabClienteTcpIp
        '
        Me.TabClienteTcpIp.Controls.Add(Me.TClienteTcpDatosRespuesta)
        Me.TabClienteTcpIp.Controls.Add(Me.TClienteTcpDatosLog)
        Me.TabClienteTcpIp.Controls.Add(Me.TClienteTcpDatosEnvio)
        Me.TabClienteTcpIp.Controls.Add(Me.GroupBox7)
        Me.TabClienteTcpIp.Controls.Add(Me.Label36)
        Me.TabClienteTcpIp.Controls.Add(Me.Label37)
        Me.TabClienteTcpIp.Controls.Add(Me.LClienteRespuesta)
        Me.TabClienteTcpIp.Location = New System.Drawing.Point(4, 22)
        Me.TabClienteTcpIp.Name = "TabClienteTcpIp"
        Me.TabClienteTcpIp.Padding = New System.Windows.Forms.Padding(3)
        Me.TabClienteTcpIp.Size = New System.Drawing.Size(717, 463)
        Me.TabClienteTcpIp.TabIndex = 0
        Me.TabClienteTcpIp.Text = "Cliente TCP/IP"
        Me.TabClienteTcpIp.UseVisualStyleBackColor = True
        '
        'TClienteTcpDatosRespuesta
        '
        Me.TClienteTcpDatosRespuesta.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.TClienteTcpDatosRespuesta.Location = New System.Drawing.Point(252, 225)
        Me.TClienteTcpDatosRespuesta.Multiline = True
        Me.TClienteTcpDatosRespuesta.Name = "TClienteTcpDatosRespuesta"
        Me.TClienteTcpDatosRespuesta.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TClienteTcpDatosRespuesta.Size = New System.Drawing.Size(459, 232)
        Me.TClienteTcpDatosRespuesta.TabIndex = 6
        '
        'TClienteTcpDatosLog
        '
        Me.TClienteTcpDatosLog.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TClienteTcpDatosLog.Location = New System.Drawing.Point(6, 225)
        Me.TClienteTcpDatosLog.Multiline = True
        Me.TClienteTcpDatosLog.Name = "TClienteTcpDatosLog"
        Me.TClienteTcpDatosLog.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TClienteTcpDatosLog.Size = New System.Drawing.Size(240, 232)
        Me.TClienteTcpDatosLog.TabIndex = 3
        '
        'TClienteTcpDatosEnvio
        '
        Me.TClienteTcpDatosEnvio.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TClienteTcpDatosEnvio.Location = New System.Drawing.Point(6, 101)
        Me.TClienteTcpDatosEnvio.Multiline = True
        Me.TClienteTcpDatosEnvio.Name = "TClienteTcpDatosEnvio"
        Me.TClienteTcpDatosEnvio.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TClienteTcpDatosEnvio.Size = New System.Drawing.Size(705, 100)
        Me.TClienteTcpDatosEnvio.TabIndex = 2
        '
        'GroupBox7
        '
        Me.GroupBox7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox7.Controls.Add(Me.TClienteTcpSegundos)
        Me.GroupBox7.Controls.Add(Me.Label32)
        Me.GroupBox7.Controls.Add(Me.BClienteTcpConectar)
        Me.GroupBox7.Controls.Add(Me.Label33)
        Me.GroupBox7.Controls.Add(Me.BClienteTcpAyuda)
        Me.GroupBox7.Controls.Add(Me.TClienteTcpPuerto)
        Me.GroupBox7.Controls.Add(Me.Label34)
        Me.GroupBox7.Controls.Add(Me.TClienteTcpIp)
        Me.GroupBox7.Controls.Add(Me.Label35)
        Me.GroupBox7.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(705, 70)
        Me.GroupBox7.TabIndex = 1
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "DESTINO"
        '
        'TClienteTcpSegundos
        '
        Me.TClienteTcpSegundos.Location = New System.Drawing.Point(199, 39)
        Me.TClienteTcpSegundos.Name = "TClienteTcpSegundos"
        Me.TClienteTcpSegundos.Size = New System.Drawing.Size(41, 20)
        Me.TClienteTcpSegundos.TabIndex = 39
        Me.TClienteTcpSegundos.Text = "10"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(427, 42)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(16, 13)
        Me.Label32.TabIndex = 38
        Me.Label32.Text = "..."
        '
        'BClienteTcpConectar
        '
        Me.BClienteTcpConectar.Location = New System.Drawing.Point(471, 11)
        Me.BClienteTcpConectar.Name = "BClienteTcpConectar"
        Me.BClienteTcpConectar.Size = New System.Drawing.Size(75, 23)
        Me.BClienteTcpConectar.TabIndex = 37
        Me.BClienteTcpConectar.Text = "Conectar"
        Me.BClienteTcpConectar.UseVisualStyleBackColor = True
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(39, 42)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(154, 13)
        Me.Label33.TabIndex = 35
        Me.Label33.Text = "Segundos espera de respuesta"
        '
        'BClienteTcpAyuda
        '
        Me.BClienteTcpAyuda.Location = New System.Drawing.Point(624, 10)
        Me.BClienteTcpAyuda.Name = "BClienteTcpAyuda"
        Me.BClienteTcpAyuda.Size = New System.Drawing.Size(75, 23)
        Me.BClienteTcpAyuda.TabIndex = 34
        Me.BClienteTcpAyuda.TabStop = False
        Me.BClienteTcpAyuda.Text = "Ayuda"
        Me.BClienteTcpAyuda.UseVisualStyleBackColor = True
        '
        'TClienteTcpPuerto
        '
        Me.TClienteTcpPuerto.Location = New System.Drawing.Point(276, 13)
        Me.TClienteTcpPuerto.Name = "TClienteTcpPuerto"
        Me.TClienteTcpPuerto.Size = New System.Drawing.Size(100, 20)
        Me.TClienteTcpPuerto.TabIndex = 4
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(232, 16)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(38, 13)
        Me.Label34.TabIndex = 3
        Me.Label34.Text = "Puerto"
        '
        'TClienteTcpIp
        '
        Me.TClienteTcpIp.Location = New System.Drawing.Point(88, 13)
        Me.TClienteTcpIp.Name = "TClienteTcpIp"
        Me.TClienteTcpIp.Size = New System.Drawing.Size(100, 20)
        Me.TClienteTcpIp.TabIndex = 2
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(65, 16)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(17, 13)
        Me.Label35.TabIndex = 1
        Me.Label35.Text = "IP"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(6, 85)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(76, 13)
        Me.Label36.TabIndex = 4
        Me.Label36.Text = "Datos a enviar"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(6, 209)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(25, 13)
        Me.Label37.TabIndex = 5
        Me.Label37.Text = "Log"
        '
        'LClienteRespuesta
        '
        Me.LClienteRespuesta.AutoSize = True
        Me.LClienteRespuesta.Location = New System.Drawing.Point(251, 209)
        Me.LClienteRespuesta.Name = "LClienteRespuesta"
        Me.LClienteRespuesta.Size = New System.Drawing.Size(58, 13)
        Me.LClienteRespuesta.TabIndex = 7
        Me.LClienteRespuesta.Text = "Respuesta"
        '
        'TabAgenteTcpIp
        '
        Me.TabAgenteTcpIp.Controls.Add(Me.TAgenteContenido)
        Me.TabAgenteTcpIp.Controls.Add(Me.GrAgenteEscucha)
        Me.TabAgenteTcpIp.Location = New System.Drawing.Point(4, 22)
        Me.TabAgenteTcpIp.Name = "TabAgenteTcpIp"
        Me.TabAgenteTcpIp.Padding = New System.Windows.Forms.Padding(3)
        Me.TabAgenteTcpIp.Size = New System.Drawing.Size(717, 463)
        Me.TabAgenteTcpIp.TabIndex = 1
        Me.TabAgenteTcpIp.Text = "Agente de escucha"
        Me.TabAgenteTcpIp.UseVisualStyleBackColor = True
        '
        'TAgenteContenido
        '
        Me.TAgenteContenido.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.TAgenteContenido.Location = New System.Drawing.Point(6, 82)
        Me.TAgenteContenido.Multiline = True
        Me.TAgenteContenido.Name = "TAgenteContenido"
        Me.TAgenteContenido.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TAgenteContenido.Size = New System.Drawing.Size(705, 375)
        Me.TAgenteContenido.TabIndex = 1
        '
        'GrAgenteEscucha
        '
        Me.GrAgenteEscucha.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrAgenteEscucha.Controls.Add(Me.ChEco)
        Me.GrAgenteEscucha.Controls.Add(Me.TAgenteTcpRespuesta)
        Me.GrAgenteEscucha.Controls.Add(Me.Label42)
        Me.GrAgenteEscucha.Controls.Add(Me.LTimerAgente)
        Me.GrAgenteEscucha.Controls.Add(Me.BAgenteDetener)
        Me.GrAgenteEscucha.Controls.Add(Me.TAgenteArchivo)
        Me.GrAgenteEscucha.Controls.Add(Me.Label31)
        Me.GrAgenteEscucha.Controls.Add(Me.BAgenteEscuchar)
        Me.GrAgenteEscucha.Controls.Add(Me.TAgentePuerto)
        Me.GrAgenteEscucha.Controls.Add(Me.Label30)
        Me.GrAgenteEscucha.Controls.Add(Me.TAgenteIp)
        Me.GrAgenteEscucha.Controls.Add(Me.Label29)
        Me.GrAgenteEscucha.Location = New System.Drawing.Point(6, 6)
        Me.GrAgenteEscucha.Name = "GrAgenteEscucha"
        Me.GrAgenteEscucha.Size = New System.Drawing.Size(705, 70)
        Me.GrAgenteEscucha.TabIndex = 0
        Me.GrAgenteEscucha.TabStop = False
        Me.GrAgenteEscucha.Text = "Datos"
        '
        'ChEco
        '
        Me.ChEco.AutoSize = True
        Me.ChEco.Location = New System.Drawing.Point(651, 12)
        Me.ChEco.Name = "ChEco"
        Me.ChEco.Size = New System.Drawing.Size(45, 17)
        Me.ChEco.TabIndex = 41
        Me.ChEco.Text = "Eco"
        Me.ChEco.UseVisualStyleBackColor = True
        '
        'TAgenteTcpRespuesta
        '
        Me.TAgenteTcpRespuesta.Location = New System.Drawing.Point(450, 40)
        Me.TAgenteTcpRespuesta.Name = "TAgenteTcpRespuesta"
        Me.TAgenteTcpRespuesta.Size = New System.Drawing.Size(55, 20)
        Me.TAgenteTcpRespuesta.TabIndex = 40
        Me.TAgenteTcpRespuesta.Text = "OK"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(386, 43)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(58, 13)
        Me.Label42.TabIndex = 39
        Me.Label42.Text = "Respuesta"
        '
        'LTimerAgente
        '
        Me.LTimerAgente.AutoSize = True
        Me.LTimerAgente.Location = New System.Drawing.Point(541, 42)
        Me.LTimerAgente.Name = "LTimerAgente"
        Me.LTimerAgente.Size = New System.Drawing.Size(16, 13)
        Me.LTimerAgente.TabIndex = 38
        Me.LTimerAgente.Text = "..."
        '
        'BAgenteDetener
        '
        Me.BAgenteDetener.Enabled = False
        Me.BAgenteDetener.Location = New System.Drawing.Point(544, 10)
        Me.BAgenteDetener.Name = "BAgenteDetener"
        Me.BAgenteDetener.Size = New System.Drawing.Size(75, 23)
        Me.BAgenteDetener.TabIndex = 37
        Me.BAgenteDetener.Text = "Detener"
        Me.BAgenteDetener.UseVisualStyleBackColor = True
        '
        'TAgenteArchivo
        '
        Me.TAgenteArchivo.Location = New System.Drawing.Point(88, 39)
        Me.TAgenteArchivo.Name = "TAgenteArchivo"
        Me.TAgenteArchivo.Size = New System.Drawing.Size(288, 20)
        Me.TAgenteArchivo.TabIndex = 36
        Me.TAgenteArchivo.Text = "Z:\Documentos\kk.txt"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(39, 42)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(43, 13)
        Me.Label31.TabIndex = 35
        Me.Label31.Text = "Archivo"
        '
        'BAgenteEscuchar
        '
        Me.BAgenteEscuchar.Location = New System.Drawing.Point(430, 11)
        Me.BAgenteEscuchar.Name = "BAgenteEscuchar"
        Me.BAgenteEscuchar.Size = New System.Drawing.Size(75, 23)
        Me.BAgenteEscuchar.TabIndex = 34
        Me.BAgenteEscuchar.Text = "Escuchar"
        Me.BAgenteEscuchar.UseVisualStyleBackColor = True
        '
        'TAgentePuerto
        '
        Me.TAgentePuerto.Location = New System.Drawing.Point(276, 13)
        Me.TAgentePuerto.Name = "TAgentePuerto"
        Me.TAgentePuerto.Size = New System.Drawing.Size(100, 20)
        Me.TAgentePuerto.TabIndex = 4
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(232, 16)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(38, 13)
        Me.Label30.TabIndex = 3
        Me.Label30.Text = "Puerto"
        '
        'TAgenteIp
        '
        Me.TAgenteIp.Location = New System.Drawing.Point(88, 13)
        Me.TAgenteIp.Name = "TAgenteIp"
        Me.TAgenteIp.Size = New System.Drawing.Size(100, 20)
        Me.TAgenteIp.TabIndex = 2
        Me.TAgenteIp.Text = "127.0.0.1"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(65, 16)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(17, 13)
        Me.Label29.TabIndex = 1
        Me.Label29.Text = "IP"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.TestToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(851, 24)
        Me.MenuStrip1.TabIndex = 19
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LinksMenuItem, Me.AcercaDeDalteTixToolStripMenuItem})
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(24, 20)
        Me.ToolStripMenuItem1.Text = "?"
        '
        'LinksMenuItem
        '
        Me.LinksMenuItem.Name = "LinksMenuItem"
        Me.LinksMenuItem.Size = New System.Drawing.Size(170, 22)
        Me.LinksMenuItem.Text = "Links"
        '
        'AcercaDeDalteTixToolStripMenuItem
        '
        Me.AcercaDeDalteTixToolStripMenuItem.Name = "AcercaDeDalteTixToolStripMenuItem"
        Me.AcercaDeDalteTixToolStripMenuItem.Size = New System.Drawing.Size(170, 22)
        Me.AcercaDeDalteTixToolStripMenuItem.Text = "Acerca de DalteTix"
        '
        'TestToolStripMenuItem
        '
        Me.TestToolStripMenuItem.Name = "TestToolStripMenuItem"
        Me.TestToolStripMenuItem.Size = New System.Drawing.Size(39, 20)
        Me.TestToolStripMenuItem.Text = "Test"
        '
        'BPrueba
        '
        Me.BPrueba.Location = New System.Drawing.Point(0, 24)
        Me.BPrueba.Name = "BPrueba"
        Me.BPrueba.Size = New System.Drawing.Size(74, 23)
        Me.BPrueba.TabIndex = 33
        Me.BPrueba.Text = "Prueba"
        Me.BPrueba.UseVisualStyleBackColor = True
        Me.BPrueba.Visible = False
        '
        'TimerCapturarVentana
        '
        Me.TimerCapturarVentana.Interval = 300
        '
        'FMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(851, 589)
        Me.Controls.Add(Me.BPrueba)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.PictBorde)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "FMain"
        Me.Text = "DalteTix"
        CType(Me.PictBorde, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabDB.ResumeLayout(False)
        Me.GrDB.ResumeLayout(False)
        Me.TabControl2.ResumeLayout(False)
        Me.TabEsquema.ResumeLayout(False)
        Me.TabEsquema.PerformLayout()
        Me.GrObjetos.ResumeLayout(False)
        Me.GrObjetos.PerformLayout()
        Me.GrEsquema.ResumeLayout(False)
        Me.GrEsquema.PerformLayout()
        Me.TabEjecutar.ResumeLayout(False)
        Me.TabEjecutar.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.TabUtilidades.ResumeLayout(False)
        Me.GroupBox12.ResumeLayout(False)
        Me.GrXML.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.TabDiccionario.ResumeLayout(False)
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.TabInfo.ResumeLayout(False)
        Me.TabInfo.PerformLayout()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GrSistema.ResumeLayout(False)
        Me.GrSistema.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GrInfoEntorno.ResumeLayout(False)
        Me.GrInfoEntorno.PerformLayout()
        Me.TabEmail.ResumeLayout(False)
        Me.TabAplicaciones.ResumeLayout(False)
        Me.TabAplicaciones.PerformLayout()
        CType(Me.MarqueeBC.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ButtonEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GrAppSistema.ResumeLayout(False)
        Me.TabSql.ResumeLayout(False)
        Me.GrSqlDescomponer.ResumeLayout(False)
        Me.GrSqlDescomponer.PerformLayout()
        Me.TabPageTestControles.ResumeLayout(False)
        Me.TabPageTestControles.PerformLayout()
        Me.TabControl3.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox13.PerformLayout()
        Me.TabControles.ResumeLayout(False)
        Me.TabControl4.ResumeLayout(False)
        Me.TabVarios.ResumeLayout(False)
        Me.TabVarios.PerformLayout()
        Me.TabLv.ResumeLayout(False)
        Me.GrNumeroEnLetra.ResumeLayout(False)
        Me.GrNumeroEnLetra.PerformLayout()
        Me.TabTcpIp.ResumeLayout(False)
        Me.TabCTCP.ResumeLayout(False)
        Me.TabConexionTecpIp.ResumeLayout(False)
        Me.TabConexionTecpIp.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.TabClienteTcpIp.ResumeLayout(False)
        Me.TabClienteTcpIp.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.TabAgenteTcpIp.ResumeLayout(False)
        Me.TabAgenteTcpIp.PerformLayout()
        Me.GrAgenteEscucha.ResumeLayout(False)
        Me.GrAgenteEscucha.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
