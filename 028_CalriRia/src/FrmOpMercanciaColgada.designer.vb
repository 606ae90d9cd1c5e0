Partial Class FrmOpMercanciaColgada
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim EditorButtonImageOptions1 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject4 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmOpMercanciaColgada))
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.LLFecha = New System.Windows.Forms.Label()
        Me.PictF2 = New System.Windows.Forms.PictureBox()
        Me.BCerrar = New DevExpress.XtraEditors.SimpleButton()
        Me.LPlcId = New DevExpress.XtraEditors.LabelControl()
        Me.LPlc = New DevExpress.XtraEditors.LabelControl()
        Me.TFecha = New DevExpress.XtraEditors.ButtonEdit()
        Me.Panelnferior = New DevExpress.XtraEditors.PanelControl()
        Me.ChFijarUds = New System.Windows.Forms.CheckBox()
        Me.ChPreguntarUds = New System.Windows.Forms.CheckBox()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.LTotalKg = New System.Windows.Forms.Label()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.LTotalUd = New System.Windows.Forms.Label()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.LTotalPesadas = New System.Windows.Forms.Label()
        Me.ChDesBloquear = New System.Windows.Forms.CheckBox()
        Me.LProcesando = New System.Windows.Forms.Label()
        Me.SplitCVisor = New DevExpress.XtraEditors.SplitContainerControl()
        Me.Visor1 = New CalriRia.StrVisor()
        Me.LInfoCom = New System.Windows.Forms.Label()
        Me.BCancelarPeso = New System.Windows.Forms.Button()
        Me.LInfo = New System.Windows.Forms.Label()
        Me.BGrabar = New DevExpress.XtraEditors.SimpleButton()
        Me.XtraTabC = New DevExpress.XtraTab.XtraTabControl()
        Me.XtraTabPageEntradaTransformacion = New DevExpress.XtraTab.XtraTabPage()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.LClienteTransf = New DevExpress.XtraEditors.LabelControl()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.LMarca = New System.Windows.Forms.Label()
        Me.LAcabado = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LNombreOperario = New System.Windows.Forms.Label()
        Me.LLLote = New System.Windows.Forms.Label()
        Me.LCodDesh = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.PictF3 = New System.Windows.Forms.PictureBox()
        Me.LSerieNombre = New System.Windows.Forms.Label()
        Me.LLote = New System.Windows.Forms.Label()
        Me.LSerieProduccion = New System.Windows.Forms.Label()
        Me.LLote2 = New System.Windows.Forms.Label()
        Me.XtraTabPageExpedicion = New DevExpress.XtraTab.XtraTabPage()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.BPesajePT = New System.Windows.Forms.Button()
        Me.LTipoTercero = New System.Windows.Forms.Label()
        Me.LLPedido = New System.Windows.Forms.Label()
        Me.LCentro = New System.Windows.Forms.Label()
        Me.LCodCentro = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.LNumLinea = New System.Windows.Forms.Label()
        Me.BPedido = New System.Windows.Forms.Button()
        Me.LTercero = New System.Windows.Forms.Label()
        Me.LCodTercero = New System.Windows.Forms.Label()
        Me.LPedido = New System.Windows.Forms.Label()
        Me.XtraTabPageExistencias = New DevExpress.XtraTab.XtraTabPage()
        Me.LV = New System.Windows.Forms.ListView()
        Me.LCodArticuloExistencias = New DevExpress.XtraEditors.LabelControl()
        Me.XtraTabPageSetup = New DevExpress.XtraTab.XtraTabPage()
        Me.LInforme = New System.Windows.Forms.Label()
        Me.LLInforme = New System.Windows.Forms.Label()
        Me.ChAcumularEnTaraPesoBrutoAnterior = New System.Windows.Forms.CheckBox()
        Me.BRepetirRistra = New DevExpress.XtraEditors.SimpleButton()
        Me.ChReemplazarPeso = New System.Windows.Forms.CheckBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.StrEtiquetado1 = New CalriRia.StrEtiquetado()
        Me.PanelArticulo = New DevExpress.XtraEditors.PanelControl()
        Me.PictF5 = New System.Windows.Forms.PictureBox()
        Me.PictF4 = New System.Windows.Forms.PictureBox()
        Me.LLArticulo = New System.Windows.Forms.Label()
        Me.ChTomarArticuloDelId = New System.Windows.Forms.CheckBox()
        Me.ChDespiece = New System.Windows.Forms.CheckBox()
        Me.LNombreArticulo = New System.Windows.Forms.Label()
        Me.LCodArticulo = New System.Windows.Forms.Label()
        Me.LCodDespiece = New System.Windows.Forms.Label()
        Me.LNombreDespiece = New System.Windows.Forms.Label()
        Me.PanelControl3 = New DevExpress.XtraEditors.PanelControl()
        Me.LId = New System.Windows.Forms.Label()
        Me.LLId = New System.Windows.Forms.Label()
        Me.LLFechaMatanza = New System.Windows.Forms.Label()
        Me.LNCanal = New System.Windows.Forms.Label()
        Me.LFechaMatanza = New System.Windows.Forms.Label()
        Me.ChMediasCanales = New System.Windows.Forms.CheckBox()
        Me.BIds = New System.Windows.Forms.Button()
        Me.ChMenosOreo = New System.Windows.Forms.CheckBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.LLNCanal = New System.Windows.Forms.Label()
        Me.LPorcino = New System.Windows.Forms.Label()
        Me.ChDirectoT = New System.Windows.Forms.CheckBox()
        Me.TId = New System.Windows.Forms.TextBox()
        Me.LCan = New System.Windows.Forms.ListBox()
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.PictF2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TFecha.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Panelnferior, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panelnferior.SuspendLayout()
        CType(Me.SplitCVisor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitCVisor.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitCVisor.Panel1.SuspendLayout()
        CType(Me.SplitCVisor.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitCVisor.Panel2.SuspendLayout()
        Me.SplitCVisor.SuspendLayout()
        CType(Me.XtraTabC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabC.SuspendLayout()
        Me.XtraTabPageEntradaTransformacion.SuspendLayout()
        CType(Me.PictF3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPageExpedicion.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPageExistencias.SuspendLayout()
        Me.XtraTabPageSetup.SuspendLayout()
        CType(Me.PanelArticulo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelArticulo.SuspendLayout()
        CType(Me.PictF5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictF4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl3.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControl1.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.Panel1.SuspendLayout()
        CType(Me.SplitContainerControl1.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.Panel2.SuspendLayout()
        Me.SplitContainerControl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelControl1
        '
        Me.PanelControl1.Appearance.BackColor = System.Drawing.Color.DarkGray
        Me.PanelControl1.Appearance.Options.UseBackColor = True
        Me.PanelControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl1.Controls.Add(Me.LLFecha)
        Me.PanelControl1.Controls.Add(Me.PictF2)
        Me.PanelControl1.Controls.Add(Me.BCerrar)
        Me.PanelControl1.Controls.Add(Me.LPlcId)
        Me.PanelControl1.Controls.Add(Me.LPlc)
        Me.PanelControl1.Controls.Add(Me.TFecha)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl1.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(1022, 58)
        Me.PanelControl1.TabIndex = 0
        '
        'LLFecha
        '
        Me.LLFecha.AutoSize = True
        Me.LLFecha.BackColor = System.Drawing.Color.Transparent
        Me.LLFecha.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LLFecha.ForeColor = System.Drawing.Color.Red
        Me.LLFecha.Location = New System.Drawing.Point(54, 22)
        Me.LLFecha.Name = "LLFecha"
        Me.LLFecha.Size = New System.Drawing.Size(69, 20)
        Me.LLFecha.TabIndex = 39
        Me.LLFecha.Text = "FECHA"
        '
        'PictF2
        '
        Me.PictF2.Image = My.Resources.Resources.GraficoF2
        Me.PictF2.Location = New System.Drawing.Point(14, 20)
        Me.PictF2.Name = "PictF2"
        Me.PictF2.Size = New System.Drawing.Size(24, 24)
        Me.PictF2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictF2.TabIndex = 38
        Me.PictF2.TabStop = False
        '
        'BCerrar
        '
        Me.BCerrar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BCerrar.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.BCerrar.Appearance.Options.UseFont = True
        Me.BCerrar.ImageOptions.SvgImage = My.Resources.Resources.clearheaderandfooter8
        Me.BCerrar.Location = New System.Drawing.Point(811, 8)
        Me.BCerrar.Name = "BCerrar"
        Me.BCerrar.Size = New System.Drawing.Size(201, 40)
        Me.BCerrar.TabIndex = 4
        Me.BCerrar.Text = "(F11) Cerrar pantalla"
        '
        'LPlcId
        '
        Me.LPlcId.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LPlcId.Appearance.Options.UseFont = True
        Me.LPlcId.Location = New System.Drawing.Point(325, 29)
        Me.LPlcId.Name = "LPlcId"
        Me.LPlcId.Size = New System.Drawing.Size(72, 19)
        Me.LPlcId.TabIndex = 3
        Me.LPlcId.Text = "00000000"
        '
        'LPlc
        '
        Me.LPlc.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LPlc.Appearance.Options.UseFont = True
        Me.LPlc.Location = New System.Drawing.Point(325, 8)
        Me.LPlc.Name = "LPlc"
        Me.LPlc.Size = New System.Drawing.Size(126, 19)
        Me.LPlc.TabIndex = 2
        Me.LPlc.Text = "PLC desconectada"
        '
        'TFecha
        '
        Me.TFecha.Location = New System.Drawing.Point(130, 18)
        Me.TFecha.Name = "TFecha"
        Me.TFecha.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.TFecha.Properties.Appearance.Options.UseFont = True
        SerializableAppearanceObject1.BackColor = System.Drawing.Color.Silver
        SerializableAppearanceObject1.Options.UseBackColor = True
        Me.TFecha.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Close, "", 30, True, True, False, EditorButtonImageOptions1, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, SerializableAppearanceObject2, SerializableAppearanceObject3, SerializableAppearanceObject4, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.TFecha.Properties.ButtonsStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.TFecha.Size = New System.Drawing.Size(156, 26)
        Me.TFecha.TabIndex = 1
        '
        'Panelnferior
        '
        Me.Panelnferior.Appearance.BackColor = System.Drawing.Color.Silver
        Me.Panelnferior.Appearance.Options.UseBackColor = True
        Me.Panelnferior.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.Panelnferior.Controls.Add(Me.ChFijarUds)
        Me.Panelnferior.Controls.Add(Me.ChPreguntarUds)
        Me.Panelnferior.Controls.Add(Me.LabelControl4)
        Me.Panelnferior.Controls.Add(Me.LTotalKg)
        Me.Panelnferior.Controls.Add(Me.LabelControl3)
        Me.Panelnferior.Controls.Add(Me.LTotalUd)
        Me.Panelnferior.Controls.Add(Me.LabelControl2)
        Me.Panelnferior.Controls.Add(Me.LabelControl1)
        Me.Panelnferior.Controls.Add(Me.LTotalPesadas)
        Me.Panelnferior.Controls.Add(Me.ChDesBloquear)
        Me.Panelnferior.Controls.Add(Me.LProcesando)
        Me.Panelnferior.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panelnferior.Location = New System.Drawing.Point(0, 610)
        Me.Panelnferior.Name = "Panelnferior"
        Me.Panelnferior.Size = New System.Drawing.Size(1022, 32)
        Me.Panelnferior.TabIndex = 1
        '
        'ChFijarUds
        '
        Me.ChFijarUds.AutoSize = True
        Me.ChFijarUds.BackColor = System.Drawing.Color.Transparent
        Me.ChFijarUds.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChFijarUds.Location = New System.Drawing.Point(256, 9)
        Me.ChFijarUds.Name = "ChFijarUds"
        Me.ChFijarUds.Size = New System.Drawing.Size(78, 17)
        Me.ChFijarUds.TabIndex = 76
        Me.ChFijarUds.TabStop = False
        Me.ChFijarUds.Text = "Fijar uds."
        Me.ChFijarUds.UseVisualStyleBackColor = False
        '
        'ChPreguntarUds
        '
        Me.ChPreguntarUds.AutoSize = True
        Me.ChPreguntarUds.BackColor = System.Drawing.Color.Transparent
        Me.ChPreguntarUds.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChPreguntarUds.Location = New System.Drawing.Point(144, 9)
        Me.ChPreguntarUds.Name = "ChPreguntarUds"
        Me.ChPreguntarUds.Size = New System.Drawing.Size(109, 17)
        Me.ChPreguntarUds.TabIndex = 75
        Me.ChPreguntarUds.TabStop = False
        Me.ChPreguntarUds.Text = "Preguntar uds."
        Me.ChPreguntarUds.UseVisualStyleBackColor = False
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl4.Appearance.Options.UseFont = True
        Me.LabelControl4.Location = New System.Drawing.Point(900, 9)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(14, 13)
        Me.LabelControl4.TabIndex = 74
        Me.LabelControl4.Text = "kg"
        '
        'LTotalKg
        '
        Me.LTotalKg.BackColor = System.Drawing.SystemColors.Control
        Me.LTotalKg.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LTotalKg.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LTotalKg.ForeColor = System.Drawing.Color.Maroon
        Me.LTotalKg.Location = New System.Drawing.Point(783, 6)
        Me.LTotalKg.Name = "LTotalKg"
        Me.LTotalKg.Size = New System.Drawing.Size(111, 20)
        Me.LTotalKg.TabIndex = 73
        Me.LTotalKg.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl3.Appearance.Options.UseFont = True
        Me.LabelControl3.Location = New System.Drawing.Point(714, 9)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(57, 13)
        Me.LabelControl3.TabIndex = 72
        Me.LabelControl3.Text = "Peso total"
        '
        'LTotalUd
        '
        Me.LTotalUd.BackColor = System.Drawing.SystemColors.Control
        Me.LTotalUd.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LTotalUd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LTotalUd.ForeColor = System.Drawing.Color.Maroon
        Me.LTotalUd.Location = New System.Drawing.Point(644, 6)
        Me.LTotalUd.Name = "LTotalUd"
        Me.LTotalUd.Size = New System.Drawing.Size(59, 20)
        Me.LTotalUd.TabIndex = 71
        Me.LTotalUd.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl2.Appearance.Options.UseFont = True
        Me.LabelControl2.Location = New System.Drawing.Point(554, 10)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(84, 13)
        Me.LabelControl2.TabIndex = 70
        Me.LabelControl2.Text = "Nº de unidades"
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl1.Appearance.Options.UseFont = True
        Me.LabelControl1.Location = New System.Drawing.Point(395, 10)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(80, 13)
        Me.LabelControl1.TabIndex = 68
        Me.LabelControl1.Text = "Nº de pesadas"
        '
        'LTotalPesadas
        '
        Me.LTotalPesadas.BackColor = System.Drawing.SystemColors.Control
        Me.LTotalPesadas.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LTotalPesadas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LTotalPesadas.ForeColor = System.Drawing.Color.Maroon
        Me.LTotalPesadas.Location = New System.Drawing.Point(485, 6)
        Me.LTotalPesadas.Name = "LTotalPesadas"
        Me.LTotalPesadas.Size = New System.Drawing.Size(59, 20)
        Me.LTotalPesadas.TabIndex = 67
        Me.LTotalPesadas.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'ChDesBloquear
        '
        Me.ChDesBloquear.AutoSize = True
        Me.ChDesBloquear.BackColor = System.Drawing.Color.Transparent
        Me.ChDesBloquear.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChDesBloquear.Location = New System.Drawing.Point(10, 9)
        Me.ChDesBloquear.Name = "ChDesBloquear"
        Me.ChDesBloquear.Size = New System.Drawing.Size(128, 17)
        Me.ChDesBloquear.TabIndex = 66
        Me.ChDesBloquear.TabStop = False
        Me.ChDesBloquear.Text = "Desbloquear peso"
        Me.ChDesBloquear.UseVisualStyleBackColor = False
        '
        'LProcesando
        '
        Me.LProcesando.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LProcesando.AutoSize = True
        Me.LProcesando.ForeColor = System.Drawing.Color.Red
        Me.LProcesando.Location = New System.Drawing.Point(936, 10)
        Me.LProcesando.Name = "LProcesando"
        Me.LProcesando.Size = New System.Drawing.Size(76, 13)
        Me.LProcesando.TabIndex = 65
        Me.LProcesando.Text = "PROCESANDO"
        Me.LProcesando.Visible = False
        '
        'SplitCVisor
        '
        Me.SplitCVisor.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SplitCVisor.IsSplitterFixed = True
        Me.SplitCVisor.Location = New System.Drawing.Point(0, 338)
        Me.SplitCVisor.Name = "SplitCVisor"
        '
        'SplitCVisor.Panel1
        '
        Me.SplitCVisor.Panel1.Controls.Add(Me.Visor1)
        Me.SplitCVisor.Panel1.Text = "Panel1"
        '
        'SplitCVisor.Panel2
        '
        Me.SplitCVisor.Panel2.Appearance.BackColor = System.Drawing.Color.Gray
        Me.SplitCVisor.Panel2.Appearance.Options.UseBackColor = True
        Me.SplitCVisor.Panel2.Controls.Add(Me.LInfoCom)
        Me.SplitCVisor.Panel2.Controls.Add(Me.BCancelarPeso)
        Me.SplitCVisor.Panel2.Controls.Add(Me.LInfo)
        Me.SplitCVisor.Panel2.Controls.Add(Me.BGrabar)
        Me.SplitCVisor.Panel2.Text = "Panel2"
        Me.SplitCVisor.Size = New System.Drawing.Size(1022, 272)
        Me.SplitCVisor.SplitterPosition = 856
        Me.SplitCVisor.TabIndex = 100
        Me.SplitCVisor.Text = "SplitContainerControl2"
        '
        'Visor1
        '
        Me.Visor1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Visor1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Visor1.Location = New System.Drawing.Point(0, 0)
        Me.Visor1.Logistica = Nothing
        Me.Visor1.MinimumSize = New System.Drawing.Size(849, 272)
        Me.Visor1.Name = "Visor1"
        Me.Visor1.NumeroCajas = 1
        Me.Visor1.PesoBrutoVisor = New Decimal(New Integer() {0, 0, 0, 0})
        Me.Visor1.PesoManual = False
        Me.Visor1.Size = New System.Drawing.Size(856, 272)
        Me.Visor1.TabIndex = 61
        Me.Visor1.TipoCaja = ""
        Me.Visor1.TipoPalet = ""
        '
        'LInfoCom
        '
        Me.LInfoCom.AutoSize = True
        Me.LInfoCom.BackColor = System.Drawing.Color.Transparent
        Me.LInfoCom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LInfoCom.Location = New System.Drawing.Point(9, 179)
        Me.LInfoCom.Name = "LInfoCom"
        Me.LInfoCom.Size = New System.Drawing.Size(19, 13)
        Me.LInfoCom.TabIndex = 62
        Me.LInfoCom.Text = "..."
        '
        'BCancelarPeso
        '
        Me.BCancelarPeso.BackColor = System.Drawing.SystemColors.Control
        Me.BCancelarPeso.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BCancelarPeso.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BCancelarPeso.Image = My.Resources.Resources.Cancelar
        Me.BCancelarPeso.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BCancelarPeso.Location = New System.Drawing.Point(9, 213)
        Me.BCancelarPeso.Name = "BCancelarPeso"
        Me.BCancelarPeso.Size = New System.Drawing.Size(143, 53)
        Me.BCancelarPeso.TabIndex = 68
        Me.BCancelarPeso.TabStop = False
        Me.BCancelarPeso.Text = "Cancelar y seguir"
        Me.BCancelarPeso.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BCancelarPeso.UseVisualStyleBackColor = False
        Me.BCancelarPeso.Visible = False
        '
        'LInfo
        '
        Me.LInfo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LInfo.AutoSize = True
        Me.LInfo.BackColor = System.Drawing.Color.Transparent
        Me.LInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LInfo.ForeColor = System.Drawing.Color.Green
        Me.LInfo.Location = New System.Drawing.Point(9, 161)
        Me.LInfo.Name = "LInfo"
        Me.LInfo.Size = New System.Drawing.Size(37, 13)
        Me.LInfo.TabIndex = 61
        Me.LInfo.Text = "Info.."
        '
        'BGrabar
        '
        Me.BGrabar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BGrabar.Appearance.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Bold)
        Me.BGrabar.Appearance.Options.UseFont = True
        Me.BGrabar.ImageOptions.Image = CType(resources.GetObject("BGrabar.ImageOptions.Image"), System.Drawing.Image)
        Me.BGrabar.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.BGrabar.Location = New System.Drawing.Point(8, 9)
        Me.BGrabar.Name = "BGrabar"
        Me.BGrabar.Size = New System.Drawing.Size(144, 149)
        Me.BGrabar.TabIndex = 33
        Me.BGrabar.Text = "(F9) GRABAR"
        '
        'XtraTabC
        '
        Me.XtraTabC.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.XtraTabC.Appearance.Options.UseFont = True
        Me.XtraTabC.AppearancePage.Header.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.XtraTabC.AppearancePage.Header.Options.UseFont = True
        Me.XtraTabC.Dock = System.Windows.Forms.DockStyle.Top
        Me.XtraTabC.Location = New System.Drawing.Point(0, 0)
        Me.XtraTabC.Name = "XtraTabC"
        Me.XtraTabC.SelectedTabPage = Me.XtraTabPageEntradaTransformacion
        Me.XtraTabC.Size = New System.Drawing.Size(603, 185)
        Me.XtraTabC.TabIndex = 101
        Me.XtraTabC.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPageEntradaTransformacion, Me.XtraTabPageExpedicion, Me.XtraTabPageExistencias, Me.XtraTabPageSetup})
        '
        'XtraTabPageEntradaTransformacion
        '
        Me.XtraTabPageEntradaTransformacion.Controls.Add(Me.Label9)
        Me.XtraTabPageEntradaTransformacion.Controls.Add(Me.LClienteTransf)
        Me.XtraTabPageEntradaTransformacion.Controls.Add(Me.Label11)
        Me.XtraTabPageEntradaTransformacion.Controls.Add(Me.LMarca)
        Me.XtraTabPageEntradaTransformacion.Controls.Add(Me.LAcabado)
        Me.XtraTabPageEntradaTransformacion.Controls.Add(Me.Label1)
        Me.XtraTabPageEntradaTransformacion.Controls.Add(Me.LNombreOperario)
        Me.XtraTabPageEntradaTransformacion.Controls.Add(Me.LLLote)
        Me.XtraTabPageEntradaTransformacion.Controls.Add(Me.LCodDesh)
        Me.XtraTabPageEntradaTransformacion.Controls.Add(Me.Label4)
        Me.XtraTabPageEntradaTransformacion.Controls.Add(Me.PictF3)
        Me.XtraTabPageEntradaTransformacion.Controls.Add(Me.LSerieNombre)
        Me.XtraTabPageEntradaTransformacion.Controls.Add(Me.LLote)
        Me.XtraTabPageEntradaTransformacion.Controls.Add(Me.LSerieProduccion)
        Me.XtraTabPageEntradaTransformacion.Controls.Add(Me.LLote2)
        Me.XtraTabPageEntradaTransformacion.Name = "XtraTabPageEntradaTransformacion"
        Me.XtraTabPageEntradaTransformacion.Size = New System.Drawing.Size(601, 154)
        Me.XtraTabPageEntradaTransformacion.Text = "Entrada a transformación"
        '
        'Label9
        '
        Me.Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(439, 74)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(64, 17)
        Me.Label9.TabIndex = 39
        Me.Label9.Text = "Acabado"
        '
        'LClienteTransf
        '
        Me.LClienteTransf.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LClienteTransf.Appearance.Options.UseFont = True
        Me.LClienteTransf.Location = New System.Drawing.Point(124, 96)
        Me.LClienteTransf.Name = "LClienteTransf"
        Me.LClienteTransf.Size = New System.Drawing.Size(15, 19)
        Me.LClienteTransf.TabIndex = 38
        Me.LClienteTransf.Text = "..."
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(54, 50)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(64, 17)
        Me.Label11.TabIndex = 23
        Me.Label11.Text = "Operario"
        '
        'LMarca
        '
        Me.LMarca.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LMarca.BackColor = System.Drawing.SystemColors.Control
        Me.LMarca.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LMarca.Cursor = System.Windows.Forms.Cursors.Default
        Me.LMarca.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.LMarca.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LMarca.Location = New System.Drawing.Point(509, 49)
        Me.LMarca.Name = "LMarca"
        Me.LMarca.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LMarca.Size = New System.Drawing.Size(82, 19)
        Me.LMarca.TabIndex = 25
        '
        'LAcabado
        '
        Me.LAcabado.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LAcabado.BackColor = System.Drawing.SystemColors.Control
        Me.LAcabado.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LAcabado.Cursor = System.Windows.Forms.Cursors.Default
        Me.LAcabado.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.LAcabado.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LAcabado.Location = New System.Drawing.Point(509, 73)
        Me.LAcabado.Name = "LAcabado"
        Me.LAcabado.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LAcabado.Size = New System.Drawing.Size(82, 20)
        Me.LAcabado.TabIndex = 4
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(442, 50)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(47, 17)
        Me.Label1.TabIndex = 24
        Me.Label1.Text = "Marca"
        '
        'LNombreOperario
        '
        Me.LNombreOperario.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LNombreOperario.BackColor = System.Drawing.SystemColors.Control
        Me.LNombreOperario.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LNombreOperario.Cursor = System.Windows.Forms.Cursors.Default
        Me.LNombreOperario.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.LNombreOperario.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LNombreOperario.Location = New System.Drawing.Point(192, 49)
        Me.LNombreOperario.Name = "LNombreOperario"
        Me.LNombreOperario.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LNombreOperario.Size = New System.Drawing.Size(237, 20)
        Me.LNombreOperario.TabIndex = 3
        '
        'LLLote
        '
        Me.LLLote.AutoSize = True
        Me.LLLote.BackColor = System.Drawing.Color.Transparent
        Me.LLLote.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LLLote.ForeColor = System.Drawing.Color.Red
        Me.LLLote.Location = New System.Drawing.Point(53, 17)
        Me.LLLote.Name = "LLLote"
        Me.LLLote.Size = New System.Drawing.Size(54, 20)
        Me.LLLote.TabIndex = 37
        Me.LLLote.Text = "LOTE"
        '
        'LCodDesh
        '
        Me.LCodDesh.BackColor = System.Drawing.SystemColors.Control
        Me.LCodDesh.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LCodDesh.Cursor = System.Windows.Forms.Cursors.Default
        Me.LCodDesh.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.LCodDesh.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LCodDesh.Location = New System.Drawing.Point(124, 49)
        Me.LCodDesh.Name = "LCodDesh"
        Me.LCodDesh.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LCodDesh.Size = New System.Drawing.Size(62, 20)
        Me.LCodDesh.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(54, 74)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(41, 17)
        Me.Label4.TabIndex = 22
        Me.Label4.Text = "Serie"
        '
        'PictF3
        '
        Me.PictF3.Image = CType(resources.GetObject("PictF3.Image"), System.Drawing.Image)
        Me.PictF3.Location = New System.Drawing.Point(13, 15)
        Me.PictF3.Name = "PictF3"
        Me.PictF3.Size = New System.Drawing.Size(24, 24)
        Me.PictF3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictF3.TabIndex = 18
        Me.PictF3.TabStop = False
        '
        'LSerieNombre
        '
        Me.LSerieNombre.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LSerieNombre.BackColor = System.Drawing.SystemColors.Control
        Me.LSerieNombre.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LSerieNombre.Cursor = System.Windows.Forms.Cursors.Default
        Me.LSerieNombre.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.LSerieNombre.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LSerieNombre.Location = New System.Drawing.Point(192, 73)
        Me.LSerieNombre.Name = "LSerieNombre"
        Me.LSerieNombre.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LSerieNombre.Size = New System.Drawing.Size(237, 19)
        Me.LSerieNombre.TabIndex = 21
        '
        'LLote
        '
        Me.LLote.BackColor = System.Drawing.SystemColors.Control
        Me.LLote.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LLote.Cursor = System.Windows.Forms.Cursors.Default
        Me.LLote.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.LLote.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LLote.Location = New System.Drawing.Point(124, 14)
        Me.LLote.Name = "LLote"
        Me.LLote.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LLote.Size = New System.Drawing.Size(128, 25)
        Me.LLote.TabIndex = 1
        '
        'LSerieProduccion
        '
        Me.LSerieProduccion.BackColor = System.Drawing.SystemColors.Control
        Me.LSerieProduccion.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LSerieProduccion.Cursor = System.Windows.Forms.Cursors.Default
        Me.LSerieProduccion.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.LSerieProduccion.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LSerieProduccion.Location = New System.Drawing.Point(124, 73)
        Me.LSerieProduccion.Name = "LSerieProduccion"
        Me.LSerieProduccion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LSerieProduccion.Size = New System.Drawing.Size(62, 20)
        Me.LSerieProduccion.TabIndex = 20
        '
        'LLote2
        '
        Me.LLote2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LLote2.BackColor = System.Drawing.SystemColors.Control
        Me.LLote2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LLote2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LLote2.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.LLote2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LLote2.Location = New System.Drawing.Point(258, 14)
        Me.LLote2.Name = "LLote2"
        Me.LLote2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LLote2.Size = New System.Drawing.Size(171, 25)
        Me.LLote2.TabIndex = 19
        '
        'XtraTabPageExpedicion
        '
        Me.XtraTabPageExpedicion.Controls.Add(Me.Label2)
        Me.XtraTabPageExpedicion.Controls.Add(Me.Label12)
        Me.XtraTabPageExpedicion.Controls.Add(Me.Label10)
        Me.XtraTabPageExpedicion.Controls.Add(Me.BPesajePT)
        Me.XtraTabPageExpedicion.Controls.Add(Me.LTipoTercero)
        Me.XtraTabPageExpedicion.Controls.Add(Me.LLPedido)
        Me.XtraTabPageExpedicion.Controls.Add(Me.LCentro)
        Me.XtraTabPageExpedicion.Controls.Add(Me.LCodCentro)
        Me.XtraTabPageExpedicion.Controls.Add(Me.PictureBox2)
        Me.XtraTabPageExpedicion.Controls.Add(Me.LNumLinea)
        Me.XtraTabPageExpedicion.Controls.Add(Me.BPedido)
        Me.XtraTabPageExpedicion.Controls.Add(Me.LTercero)
        Me.XtraTabPageExpedicion.Controls.Add(Me.LCodTercero)
        Me.XtraTabPageExpedicion.Controls.Add(Me.LPedido)
        Me.XtraTabPageExpedicion.Name = "XtraTabPageExpedicion"
        Me.XtraTabPageExpedicion.Size = New System.Drawing.Size(601, 154)
        Me.XtraTabPageExpedicion.Text = "Expedición"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(92, 116)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(46, 13)
        Me.Label2.TabIndex = 50
        Me.Label2.Text = "Nº línea"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(92, 80)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(38, 13)
        Me.Label12.TabIndex = 49
        Me.Label12.Text = "Centro"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(92, 53)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(39, 13)
        Me.Label10.TabIndex = 48
        Me.Label10.Text = "Cliente"
        '
        'BPesajePT
        '
        Me.BPesajePT.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BPesajePT.BackColor = System.Drawing.SystemColors.Control
        Me.BPesajePT.Cursor = System.Windows.Forms.Cursors.Default
        Me.BPesajePT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BPesajePT.Location = New System.Drawing.Point(510, 106)
        Me.BPesajePT.Name = "BPesajePT"
        Me.BPesajePT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BPesajePT.Size = New System.Drawing.Size(71, 37)
        Me.BPesajePT.TabIndex = 42
        Me.BPesajePT.Text = "Pesaje PT"
        Me.BPesajePT.UseVisualStyleBackColor = False
        Me.BPesajePT.Visible = False
        '
        'LTipoTercero
        '
        Me.LTipoTercero.BackColor = System.Drawing.SystemColors.Control
        Me.LTipoTercero.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LTipoTercero.Cursor = System.Windows.Forms.Cursors.Default
        Me.LTipoTercero.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.LTipoTercero.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LTipoTercero.Location = New System.Drawing.Point(145, 76)
        Me.LTipoTercero.Name = "LTipoTercero"
        Me.LTipoTercero.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LTipoTercero.Size = New System.Drawing.Size(32, 25)
        Me.LTipoTercero.TabIndex = 47
        '
        'LLPedido
        '
        Me.LLPedido.AutoSize = True
        Me.LLPedido.BackColor = System.Drawing.Color.Transparent
        Me.LLPedido.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LLPedido.ForeColor = System.Drawing.Color.Red
        Me.LLPedido.Location = New System.Drawing.Point(53, 16)
        Me.LLPedido.Name = "LLPedido"
        Me.LLPedido.Size = New System.Drawing.Size(77, 20)
        Me.LLPedido.TabIndex = 37
        Me.LLPedido.Text = "PEDIDO"
        '
        'LCentro
        '
        Me.LCentro.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LCentro.BackColor = System.Drawing.SystemColors.Control
        Me.LCentro.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LCentro.Cursor = System.Windows.Forms.Cursors.Default
        Me.LCentro.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.LCentro.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LCentro.Location = New System.Drawing.Point(220, 76)
        Me.LCentro.Name = "LCentro"
        Me.LCentro.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LCentro.Size = New System.Drawing.Size(361, 25)
        Me.LCentro.TabIndex = 46
        '
        'LCodCentro
        '
        Me.LCodCentro.BackColor = System.Drawing.SystemColors.Control
        Me.LCodCentro.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LCodCentro.Cursor = System.Windows.Forms.Cursors.Default
        Me.LCodCentro.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.LCodCentro.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LCodCentro.Location = New System.Drawing.Point(177, 76)
        Me.LCodCentro.Name = "LCodCentro"
        Me.LCodCentro.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LCodCentro.Size = New System.Drawing.Size(37, 25)
        Me.LCodCentro.TabIndex = 45
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(13, 15)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(24, 24)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2.TabIndex = 43
        Me.PictureBox2.TabStop = False
        '
        'LNumLinea
        '
        Me.LNumLinea.BackColor = System.Drawing.SystemColors.Control
        Me.LNumLinea.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LNumLinea.Cursor = System.Windows.Forms.Cursors.Default
        Me.LNumLinea.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LNumLinea.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LNumLinea.Location = New System.Drawing.Point(145, 112)
        Me.LNumLinea.Name = "LNumLinea"
        Me.LNumLinea.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LNumLinea.Size = New System.Drawing.Size(69, 21)
        Me.LNumLinea.TabIndex = 38
        Me.LNumLinea.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BPedido
        '
        Me.BPedido.BackColor = System.Drawing.SystemColors.ControlLight
        Me.BPedido.Cursor = System.Windows.Forms.Cursors.Default
        Me.BPedido.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BPedido.Location = New System.Drawing.Point(344, 13)
        Me.BPedido.Name = "BPedido"
        Me.BPedido.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BPedido.Size = New System.Drawing.Size(52, 26)
        Me.BPedido.TabIndex = 44
        Me.BPedido.TabStop = False
        Me.BPedido.Text = "..."
        Me.BPedido.UseVisualStyleBackColor = False
        '
        'LTercero
        '
        Me.LTercero.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LTercero.BackColor = System.Drawing.SystemColors.Control
        Me.LTercero.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LTercero.Cursor = System.Windows.Forms.Cursors.Default
        Me.LTercero.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.LTercero.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LTercero.Location = New System.Drawing.Point(220, 45)
        Me.LTercero.Name = "LTercero"
        Me.LTercero.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LTercero.Size = New System.Drawing.Size(361, 25)
        Me.LTercero.TabIndex = 7
        '
        'LCodTercero
        '
        Me.LCodTercero.BackColor = System.Drawing.SystemColors.Control
        Me.LCodTercero.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LCodTercero.Cursor = System.Windows.Forms.Cursors.Default
        Me.LCodTercero.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.LCodTercero.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LCodTercero.Location = New System.Drawing.Point(145, 45)
        Me.LCodTercero.Name = "LCodTercero"
        Me.LCodTercero.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LCodTercero.Size = New System.Drawing.Size(69, 25)
        Me.LCodTercero.TabIndex = 6
        '
        'LPedido
        '
        Me.LPedido.BackColor = System.Drawing.SystemColors.Control
        Me.LPedido.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LPedido.Cursor = System.Windows.Forms.Cursors.Default
        Me.LPedido.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.LPedido.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LPedido.Location = New System.Drawing.Point(145, 13)
        Me.LPedido.Name = "LPedido"
        Me.LPedido.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LPedido.Size = New System.Drawing.Size(193, 25)
        Me.LPedido.TabIndex = 5
        '
        'XtraTabPageExistencias
        '
        Me.XtraTabPageExistencias.Controls.Add(Me.LV)
        Me.XtraTabPageExistencias.Controls.Add(Me.LCodArticuloExistencias)
        Me.XtraTabPageExistencias.Name = "XtraTabPageExistencias"
        Me.XtraTabPageExistencias.Size = New System.Drawing.Size(601, 154)
        Me.XtraTabPageExistencias.Text = "Existencias"
        '
        'LV
        '
        Me.LV.AllowColumnReorder = True
        Me.LV.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LV.FullRowSelect = True
        Me.LV.GridLines = True
        Me.LV.HideSelection = False
        Me.LV.Location = New System.Drawing.Point(0, 19)
        Me.LV.Name = "LV"
        Me.LV.Size = New System.Drawing.Size(601, 135)
        Me.LV.TabIndex = 69
        Me.LV.UseCompatibleStateImageBehavior = False
        Me.LV.View = System.Windows.Forms.View.Details
        '
        'LCodArticuloExistencias
        '
        Me.LCodArticuloExistencias.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LCodArticuloExistencias.Appearance.ForeColor = System.Drawing.Color.Blue
        Me.LCodArticuloExistencias.Appearance.Options.UseFont = True
        Me.LCodArticuloExistencias.Appearance.Options.UseForeColor = True
        Me.LCodArticuloExistencias.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LCodArticuloExistencias.Dock = System.Windows.Forms.DockStyle.Top
        Me.LCodArticuloExistencias.Location = New System.Drawing.Point(0, 0)
        Me.LCodArticuloExistencias.Name = "LCodArticuloExistencias"
        Me.LCodArticuloExistencias.Size = New System.Drawing.Size(601, 19)
        Me.LCodArticuloExistencias.TabIndex = 70
        Me.LCodArticuloExistencias.Text = "....."
        '
        'XtraTabPageSetup
        '
        Me.XtraTabPageSetup.Controls.Add(Me.LInforme)
        Me.XtraTabPageSetup.Controls.Add(Me.LLInforme)
        Me.XtraTabPageSetup.Controls.Add(Me.ChAcumularEnTaraPesoBrutoAnterior)
        Me.XtraTabPageSetup.Controls.Add(Me.BRepetirRistra)
        Me.XtraTabPageSetup.Controls.Add(Me.ChReemplazarPeso)
        Me.XtraTabPageSetup.Controls.Add(Me.Label6)
        Me.XtraTabPageSetup.Controls.Add(Me.StrEtiquetado1)
        Me.XtraTabPageSetup.Name = "XtraTabPageSetup"
        Me.XtraTabPageSetup.Size = New System.Drawing.Size(601, 154)
        Me.XtraTabPageSetup.Text = "Setup"
        '
        'LInforme
        '
        Me.LInforme.AutoSize = True
        Me.LInforme.BackColor = System.Drawing.SystemColors.Control
        Me.LInforme.Location = New System.Drawing.Point(93, 88)
        Me.LInforme.Name = "LInforme"
        Me.LInforme.Size = New System.Drawing.Size(19, 13)
        Me.LInforme.TabIndex = 107
        Me.LInforme.Text = "..."
        '
        'LLInforme
        '
        Me.LLInforme.AutoSize = True
        Me.LLInforme.BackColor = System.Drawing.SystemColors.Control
        Me.LLInforme.Location = New System.Drawing.Point(42, 88)
        Me.LLInforme.Name = "LLInforme"
        Me.LLInforme.Size = New System.Drawing.Size(45, 13)
        Me.LLInforme.TabIndex = 106
        Me.LLInforme.Text = "Informe"
        '
        'ChAcumularEnTaraPesoBrutoAnterior
        '
        Me.ChAcumularEnTaraPesoBrutoAnterior.AutoSize = True
        Me.ChAcumularEnTaraPesoBrutoAnterior.BackColor = System.Drawing.Color.Transparent
        Me.ChAcumularEnTaraPesoBrutoAnterior.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChAcumularEnTaraPesoBrutoAnterior.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChAcumularEnTaraPesoBrutoAnterior.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChAcumularEnTaraPesoBrutoAnterior.Location = New System.Drawing.Point(45, 131)
        Me.ChAcumularEnTaraPesoBrutoAnterior.Name = "ChAcumularEnTaraPesoBrutoAnterior"
        Me.ChAcumularEnTaraPesoBrutoAnterior.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChAcumularEnTaraPesoBrutoAnterior.Size = New System.Drawing.Size(261, 17)
        Me.ChAcumularEnTaraPesoBrutoAnterior.TabIndex = 105
        Me.ChAcumularEnTaraPesoBrutoAnterior.TabStop = False
        Me.ChAcumularEnTaraPesoBrutoAnterior.Text = "Acumular en la tara el peso bruto anterior"
        Me.ChAcumularEnTaraPesoBrutoAnterior.UseVisualStyleBackColor = False
        Me.ChAcumularEnTaraPesoBrutoAnterior.Visible = False
        '
        'BRepetirRistra
        '
        Me.BRepetirRistra.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BRepetirRistra.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.BRepetirRistra.Appearance.Options.UseFont = True
        Me.BRepetirRistra.Location = New System.Drawing.Point(418, 99)
        Me.BRepetirRistra.Name = "BRepetirRistra"
        Me.BRepetirRistra.Size = New System.Drawing.Size(163, 40)
        Me.BRepetirRistra.TabIndex = 104
        Me.BRepetirRistra.Text = "Repetir última ristra"
        '
        'ChReemplazarPeso
        '
        Me.ChReemplazarPeso.AutoSize = True
        Me.ChReemplazarPeso.BackColor = System.Drawing.Color.Transparent
        Me.ChReemplazarPeso.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChReemplazarPeso.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChReemplazarPeso.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChReemplazarPeso.Location = New System.Drawing.Point(45, 108)
        Me.ChReemplazarPeso.Name = "ChReemplazarPeso"
        Me.ChReemplazarPeso.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChReemplazarPeso.Size = New System.Drawing.Size(220, 17)
        Me.ChReemplazarPeso.TabIndex = 103
        Me.ChReemplazarPeso.TabStop = False
        Me.ChReemplazarPeso.Text = "Reemplazar el peso del ID original"
        Me.ChReemplazarPeso.UseVisualStyleBackColor = False
        Me.ChReemplazarPeso.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Blue
        Me.Label6.Location = New System.Drawing.Point(29, 24)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(123, 20)
        Me.Label6.TabIndex = 102
        Me.Label6.Text = "ETIQUETADO"
        '
        'StrEtiquetado1
        '
        Me.StrEtiquetado1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.StrEtiquetado1.Caption = "Etiqueta"
        Me.StrEtiquetado1.CodigoEtiqueta = "..."
        Me.StrEtiquetado1.Etiquetadora = 0
        Me.StrEtiquetado1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StrEtiquetado1.Location = New System.Drawing.Point(162, 14)
        Me.StrEtiquetado1.MinimumSize = New System.Drawing.Size(245, 38)
        Me.StrEtiquetado1.Name = "StrEtiquetado1"
        Me.StrEtiquetado1.Size = New System.Drawing.Size(436, 60)
        Me.StrEtiquetado1.TabIndex = 101
        '
        'PanelArticulo
        '
        Me.PanelArticulo.Controls.Add(Me.PictF5)
        Me.PanelArticulo.Controls.Add(Me.PictF4)
        Me.PanelArticulo.Controls.Add(Me.LLArticulo)
        Me.PanelArticulo.Controls.Add(Me.ChTomarArticuloDelId)
        Me.PanelArticulo.Controls.Add(Me.ChDespiece)
        Me.PanelArticulo.Controls.Add(Me.LNombreArticulo)
        Me.PanelArticulo.Controls.Add(Me.LCodArticulo)
        Me.PanelArticulo.Controls.Add(Me.LCodDespiece)
        Me.PanelArticulo.Controls.Add(Me.LNombreDespiece)
        Me.PanelArticulo.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelArticulo.Location = New System.Drawing.Point(0, 185)
        Me.PanelArticulo.Name = "PanelArticulo"
        Me.PanelArticulo.Size = New System.Drawing.Size(603, 82)
        Me.PanelArticulo.TabIndex = 102
        '
        'PictF5
        '
        Me.PictF5.BackColor = System.Drawing.Color.Transparent
        Me.PictF5.Image = My.Resources.Resources.GraficoF5
        Me.PictF5.Location = New System.Drawing.Point(14, 53)
        Me.PictF5.Name = "PictF5"
        Me.PictF5.Size = New System.Drawing.Size(24, 24)
        Me.PictF5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictF5.TabIndex = 46
        Me.PictF5.TabStop = False
        '
        'PictF4
        '
        Me.PictF4.BackColor = System.Drawing.Color.Transparent
        Me.PictF4.Image = My.Resources.Resources.GraficoF4
        Me.PictF4.Location = New System.Drawing.Point(14, 9)
        Me.PictF4.Name = "PictF4"
        Me.PictF4.Size = New System.Drawing.Size(24, 24)
        Me.PictF4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictF4.TabIndex = 45
        Me.PictF4.TabStop = False
        '
        'LLArticulo
        '
        Me.LLArticulo.AutoSize = True
        Me.LLArticulo.BackColor = System.Drawing.Color.Transparent
        Me.LLArticulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LLArticulo.ForeColor = System.Drawing.Color.Red
        Me.LLArticulo.Location = New System.Drawing.Point(51, 9)
        Me.LLArticulo.Name = "LLArticulo"
        Me.LLArticulo.Size = New System.Drawing.Size(397, 20)
        Me.LLArticulo.TabIndex = 36
        Me.LLArticulo.Text = "ARTICULO TRANSFORMACION // EXPEDICION"
        '
        'ChTomarArticuloDelId
        '
        Me.ChTomarArticuloDelId.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChTomarArticuloDelId.AutoSize = True
        Me.ChTomarArticuloDelId.BackColor = System.Drawing.Color.Transparent
        Me.ChTomarArticuloDelId.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChTomarArticuloDelId.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChTomarArticuloDelId.Location = New System.Drawing.Point(456, 10)
        Me.ChTomarArticuloDelId.Name = "ChTomarArticuloDelId"
        Me.ChTomarArticuloDelId.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChTomarArticuloDelId.Size = New System.Drawing.Size(136, 17)
        Me.ChTomarArticuloDelId.TabIndex = 37
        Me.ChTomarArticuloDelId.TabStop = False
        Me.ChTomarArticuloDelId.Text = "Tomar el artículo del ID"
        Me.ChTomarArticuloDelId.UseVisualStyleBackColor = False
        '
        'ChDespiece
        '
        Me.ChDespiece.AutoSize = True
        Me.ChDespiece.BackColor = System.Drawing.Color.Transparent
        Me.ChDespiece.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChDespiece.Checked = True
        Me.ChDespiece.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChDespiece.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ChDespiece.ForeColor = System.Drawing.Color.Red
        Me.ChDespiece.Location = New System.Drawing.Point(47, 53)
        Me.ChDespiece.Name = "ChDespiece"
        Me.ChDespiece.Size = New System.Drawing.Size(118, 24)
        Me.ChDespiece.TabIndex = 43
        Me.ChDespiece.Text = "DESPIECE"
        Me.ChDespiece.UseVisualStyleBackColor = False
        '
        'LNombreArticulo
        '
        Me.LNombreArticulo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LNombreArticulo.BackColor = System.Drawing.SystemColors.Control
        Me.LNombreArticulo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LNombreArticulo.Cursor = System.Windows.Forms.Cursors.Default
        Me.LNombreArticulo.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.LNombreArticulo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LNombreArticulo.Location = New System.Drawing.Point(273, 30)
        Me.LNombreArticulo.Name = "LNombreArticulo"
        Me.LNombreArticulo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LNombreArticulo.Size = New System.Drawing.Size(315, 21)
        Me.LNombreArticulo.TabIndex = 40
        '
        'LCodArticulo
        '
        Me.LCodArticulo.BackColor = System.Drawing.SystemColors.Control
        Me.LCodArticulo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LCodArticulo.Cursor = System.Windows.Forms.Cursors.Default
        Me.LCodArticulo.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.LCodArticulo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LCodArticulo.Location = New System.Drawing.Point(177, 30)
        Me.LCodArticulo.Name = "LCodArticulo"
        Me.LCodArticulo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LCodArticulo.Size = New System.Drawing.Size(90, 21)
        Me.LCodArticulo.TabIndex = 39
        '
        'LCodDespiece
        '
        Me.LCodDespiece.BackColor = System.Drawing.SystemColors.Control
        Me.LCodDespiece.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LCodDespiece.Cursor = System.Windows.Forms.Cursors.Default
        Me.LCodDespiece.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.LCodDespiece.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LCodDespiece.Location = New System.Drawing.Point(177, 54)
        Me.LCodDespiece.Name = "LCodDespiece"
        Me.LCodDespiece.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LCodDespiece.Size = New System.Drawing.Size(90, 21)
        Me.LCodDespiece.TabIndex = 41
        '
        'LNombreDespiece
        '
        Me.LNombreDespiece.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LNombreDespiece.BackColor = System.Drawing.SystemColors.Control
        Me.LNombreDespiece.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LNombreDespiece.Cursor = System.Windows.Forms.Cursors.Default
        Me.LNombreDespiece.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.LNombreDespiece.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LNombreDespiece.Location = New System.Drawing.Point(273, 54)
        Me.LNombreDespiece.Name = "LNombreDespiece"
        Me.LNombreDespiece.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LNombreDespiece.Size = New System.Drawing.Size(315, 21)
        Me.LNombreDespiece.TabIndex = 42
        '
        'PanelControl3
        '
        Me.PanelControl3.Controls.Add(Me.LId)
        Me.PanelControl3.Controls.Add(Me.LLId)
        Me.PanelControl3.Controls.Add(Me.LLFechaMatanza)
        Me.PanelControl3.Controls.Add(Me.LNCanal)
        Me.PanelControl3.Controls.Add(Me.LFechaMatanza)
        Me.PanelControl3.Controls.Add(Me.ChMediasCanales)
        Me.PanelControl3.Controls.Add(Me.BIds)
        Me.PanelControl3.Controls.Add(Me.ChMenosOreo)
        Me.PanelControl3.Controls.Add(Me.PictureBox4)
        Me.PanelControl3.Controls.Add(Me.LLNCanal)
        Me.PanelControl3.Controls.Add(Me.LPorcino)
        Me.PanelControl3.Controls.Add(Me.ChDirectoT)
        Me.PanelControl3.Controls.Add(Me.TId)
        Me.PanelControl3.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl3.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl3.Name = "PanelControl3"
        Me.PanelControl3.Size = New System.Drawing.Size(409, 160)
        Me.PanelControl3.TabIndex = 103
        '
        'LId
        '
        Me.LId.AutoSize = True
        Me.LId.BackColor = System.Drawing.Color.Transparent
        Me.LId.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LId.ForeColor = System.Drawing.Color.OliveDrab
        Me.LId.Location = New System.Drawing.Point(80, 47)
        Me.LId.Name = "LId"
        Me.LId.Size = New System.Drawing.Size(24, 20)
        Me.LId.TabIndex = 81
        Me.LId.Text = "..."
        '
        'LLId
        '
        Me.LLId.AutoSize = True
        Me.LLId.BackColor = System.Drawing.Color.Transparent
        Me.LLId.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LLId.ForeColor = System.Drawing.Color.Blue
        Me.LLId.Location = New System.Drawing.Point(46, 15)
        Me.LLId.Name = "LLId"
        Me.LLId.Size = New System.Drawing.Size(28, 20)
        Me.LLId.TabIndex = 80
        Me.LLId.Text = "ID"
        '
        'LLFechaMatanza
        '
        Me.LLFechaMatanza.AutoSize = True
        Me.LLFechaMatanza.BackColor = System.Drawing.SystemColors.Control
        Me.LLFechaMatanza.Cursor = System.Windows.Forms.Cursors.Default
        Me.LLFechaMatanza.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LLFechaMatanza.Location = New System.Drawing.Point(81, 76)
        Me.LLFechaMatanza.Name = "LLFechaMatanza"
        Me.LLFechaMatanza.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LLFechaMatanza.Size = New System.Drawing.Size(39, 13)
        Me.LLFechaMatanza.TabIndex = 79
        Me.LLFechaMatanza.Text = "F.Mat."
        '
        'LNCanal
        '
        Me.LNCanal.BackColor = System.Drawing.Color.Cyan
        Me.LNCanal.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LNCanal.Cursor = System.Windows.Forms.Cursors.Default
        Me.LNCanal.Font = New System.Drawing.Font("Times New Roman", 17.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LNCanal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LNCanal.Location = New System.Drawing.Point(268, 70)
        Me.LNCanal.Name = "LNCanal"
        Me.LNCanal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LNCanal.Size = New System.Drawing.Size(76, 23)
        Me.LNCanal.TabIndex = 74
        Me.LNCanal.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LFechaMatanza
        '
        Me.LFechaMatanza.BackColor = System.Drawing.Color.Cyan
        Me.LFechaMatanza.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LFechaMatanza.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFechaMatanza.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LFechaMatanza.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LFechaMatanza.Location = New System.Drawing.Point(125, 70)
        Me.LFechaMatanza.Name = "LFechaMatanza"
        Me.LFechaMatanza.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFechaMatanza.Size = New System.Drawing.Size(80, 23)
        Me.LFechaMatanza.TabIndex = 78
        Me.LFechaMatanza.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ChMediasCanales
        '
        Me.ChMediasCanales.AutoSize = True
        Me.ChMediasCanales.BackColor = System.Drawing.Color.Transparent
        Me.ChMediasCanales.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChMediasCanales.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChMediasCanales.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChMediasCanales.Location = New System.Drawing.Point(84, 122)
        Me.ChMediasCanales.Name = "ChMediasCanales"
        Me.ChMediasCanales.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChMediasCanales.Size = New System.Drawing.Size(81, 17)
        Me.ChMediasCanales.TabIndex = 77
        Me.ChMediasCanales.TabStop = False
        Me.ChMediasCanales.Text = "1/2 canal"
        Me.ChMediasCanales.UseVisualStyleBackColor = False
        '
        'BIds
        '
        Me.BIds.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BIds.BackColor = System.Drawing.SystemColors.Control
        Me.BIds.Cursor = System.Windows.Forms.Cursors.Default
        Me.BIds.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BIds.Location = New System.Drawing.Point(355, 9)
        Me.BIds.Name = "BIds"
        Me.BIds.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BIds.Size = New System.Drawing.Size(47, 34)
        Me.BIds.TabIndex = 71
        Me.BIds.TabStop = False
        Me.BIds.Text = "IDs"
        Me.BIds.UseVisualStyleBackColor = False
        '
        'ChMenosOreo
        '
        Me.ChMenosOreo.AutoSize = True
        Me.ChMenosOreo.BackColor = System.Drawing.Color.Transparent
        Me.ChMenosOreo.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChMenosOreo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChMenosOreo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChMenosOreo.Location = New System.Drawing.Point(287, 99)
        Me.ChMenosOreo.Name = "ChMenosOreo"
        Me.ChMenosOreo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChMenosOreo.Size = New System.Drawing.Size(46, 17)
        Me.ChMenosOreo.TabIndex = 76
        Me.ChMenosOreo.TabStop = False
        Me.ChMenosOreo.Text = "-2%"
        Me.ChMenosOreo.UseVisualStyleBackColor = False
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox4.Image = My.Resources.Resources.GraficoF6
        Me.PictureBox4.Location = New System.Drawing.Point(14, 11)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(24, 24)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox4.TabIndex = 75
        Me.PictureBox4.TabStop = False
        '
        'LLNCanal
        '
        Me.LLNCanal.AutoSize = True
        Me.LLNCanal.BackColor = System.Drawing.SystemColors.Control
        Me.LLNCanal.Cursor = System.Windows.Forms.Cursors.Default
        Me.LLNCanal.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LLNCanal.Location = New System.Drawing.Point(220, 76)
        Me.LLNCanal.Name = "LLNCanal"
        Me.LLNCanal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LLNCanal.Size = New System.Drawing.Size(49, 13)
        Me.LLNCanal.TabIndex = 72
        Me.LLNCanal.Text = "Nº Canal"
        '
        'LPorcino
        '
        Me.LPorcino.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LPorcino.BackColor = System.Drawing.Color.Transparent
        Me.LPorcino.Cursor = System.Windows.Forms.Cursors.Default
        Me.LPorcino.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LPorcino.Location = New System.Drawing.Point(164, 119)
        Me.LPorcino.Name = "LPorcino"
        Me.LPorcino.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LPorcino.Size = New System.Drawing.Size(233, 31)
        Me.LPorcino.TabIndex = 68
        Me.LPorcino.Text = "Porcino: Si se pone sólo el nºmatanza toma los datos de fecha de la anterior pesad" &
            "a"
        '
        'ChDirectoT
        '
        Me.ChDirectoT.AutoSize = True
        Me.ChDirectoT.BackColor = System.Drawing.Color.Transparent
        Me.ChDirectoT.Checked = True
        Me.ChDirectoT.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChDirectoT.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChDirectoT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChDirectoT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChDirectoT.Location = New System.Drawing.Point(84, 99)
        Me.ChDirectoT.Name = "ChDirectoT"
        Me.ChDirectoT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChDirectoT.Size = New System.Drawing.Size(198, 17)
        Me.ChDirectoT.TabIndex = 73
        Me.ChDirectoT.TabStop = False
        Me.ChDirectoT.Text = "Tomar el peso de la recepción"
        Me.ChDirectoT.UseVisualStyleBackColor = False
        '
        'TId
        '
        Me.TId.AcceptsReturn = True
        Me.TId.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TId.BackColor = System.Drawing.Color.Yellow
        Me.TId.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TId.Font = New System.Drawing.Font("Times New Roman", 17.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TId.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TId.Location = New System.Drawing.Point(82, 9)
        Me.TId.MaxLength = 0
        Me.TId.Name = "TId"
        Me.TId.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TId.Size = New System.Drawing.Size(267, 34)
        Me.TId.TabIndex = 70
        '
        'LCan
        '
        Me.LCan.BackColor = System.Drawing.SystemColors.Window
        Me.LCan.Cursor = System.Windows.Forms.Cursors.Default
        Me.LCan.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LCan.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LCan.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LCan.ItemHeight = 14
        Me.LCan.Location = New System.Drawing.Point(0, 160)
        Me.LCan.Name = "LCan"
        Me.LCan.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LCan.ScrollAlwaysVisible = True
        Me.LCan.Size = New System.Drawing.Size(409, 120)
        Me.LCan.TabIndex = 71
        Me.LCan.TabStop = False
        '
        'SplitContainerControl1
        '
        Me.SplitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl1.Location = New System.Drawing.Point(0, 58)
        Me.SplitContainerControl1.Name = "SplitContainerControl1"
        '
        'SplitContainerControl1.Panel1
        '
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.PanelArticulo)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.XtraTabC)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        '
        'SplitContainerControl1.Panel2
        '
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.LCan)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.PanelControl3)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(1022, 280)
        Me.SplitContainerControl1.SplitterPosition = 603
        Me.SplitContainerControl1.TabIndex = 104
        '
        'FrmOpMercanciaColgada
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1022, 642)
        Me.Controls.Add(Me.SplitContainerControl1)
        Me.Controls.Add(Me.SplitCVisor)
        Me.Controls.Add(Me.Panelnferior)
        Me.Controls.Add(Me.PanelControl1)
        Me.KeyPreview = True
        Me.MinimumSize = New System.Drawing.Size(1024, 674)
        Me.Name = "FrmOpMercanciaColgada"
        Me.Text = "Operaciones con canales y cuartos"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        CType(Me.PictF2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TFecha.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Panelnferior, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panelnferior.ResumeLayout(False)
        Me.Panelnferior.PerformLayout()
        CType(Me.SplitCVisor.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitCVisor.Panel1.ResumeLayout(False)
        CType(Me.SplitCVisor.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitCVisor.Panel2.ResumeLayout(False)
        Me.SplitCVisor.Panel2.PerformLayout()
        CType(Me.SplitCVisor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitCVisor.ResumeLayout(False)
        CType(Me.XtraTabC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabC.ResumeLayout(False)
        Me.XtraTabPageEntradaTransformacion.ResumeLayout(False)
        Me.XtraTabPageEntradaTransformacion.PerformLayout()
        CType(Me.PictF3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPageExpedicion.ResumeLayout(False)
        Me.XtraTabPageExpedicion.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPageExistencias.ResumeLayout(False)
        Me.XtraTabPageSetup.ResumeLayout(False)
        Me.XtraTabPageSetup.PerformLayout()
        CType(Me.PanelArticulo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelArticulo.ResumeLayout(False)
        Me.PanelArticulo.PerformLayout()
        CType(Me.PictF5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictF4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl3.ResumeLayout(False)
        Me.PanelControl3.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitContainerControl1.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.Panel1.ResumeLayout(False)
        CType(Me.SplitContainerControl1.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
