Namespace StrTrazabilidad
Partial Class FMatVClasificacion
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FMatVClasificacion))
        Me.CoEtiquetadora = New System.Windows.Forms.ComboBox()
        Me.LKJ = New System.Windows.Forms.Label()
        Me.LEtiqueta = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.CoEtiqueta = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.LPesoRecibido = New System.Windows.Forms.Label()
        Me.CoBasculas = New System.Windows.Forms.ComboBox()
        Me.TPesoBruto = New System.Windows.Forms.TextBox()
        Me.LPesoNeto = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.CoTara = New System.Windows.Forms.ComboBox()
        Me.LBruto = New System.Windows.Forms.Label()
        Me.LTara = New System.Windows.Forms.Label()
        Me.GrPeso = New System.Windows.Forms.GroupBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.LPorcOreo = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.LNetoConOreo = New System.Windows.Forms.Label()
        Me.ChSolicitarConfirmacionPeso = New System.Windows.Forms.CheckBox()
        Me.LInfoCom = New System.Windows.Forms.Label()
        Me.GrEtiqueta = New System.Windows.Forms.GroupBox()
        Me.BVerEtiqueta = New System.Windows.Forms.Button()
        Me.TimerPeso = New System.Windows.Forms.Timer(Me.components)
        Me.GrDatos = New System.Windows.Forms.GroupBox()
        Me.LAnimalesPartida = New System.Windows.Forms.Label()
        Me.LIdElem = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.LGanadero = New System.Windows.Forms.Label()
        Me.LLGanadero = New System.Windows.Forms.Label()
        Me.LTratante = New System.Windows.Forms.Label()
        Me.LLTratante = New System.Windows.Forms.Label()
        Me.LPelo = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.BSiguiente = New System.Windows.Forms.Button()
        Me.BAnterior = New System.Windows.Forms.Button()
        Me.LSexo = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.LFechaMatanza = New System.Windows.Forms.Label()
        Me.LEdadMeses = New System.Windows.Forms.Label()
        Me.LEdadDias = New System.Windows.Forms.Label()
        Me.LFechaNacimiento = New System.Windows.Forms.Label()
        Me.LCrotal2 = New System.Windows.Forms.Label()
        Me.LCrotal = New System.Windows.Forms.Label()
        Me.LPaisCri = New System.Windows.Forms.Label()
        Me.LPaisOri = New System.Windows.Forms.Label()
        Me.CoUbicacion = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LTipoClasificacion = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.CoColor = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.CoEdad = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.LLinea = New System.Windows.Forms.Label()
        Me.LId = New System.Windows.Forms.Label()
        Me.LOrden = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.BArticulo = New System.Windows.Forms.Button()
        Me.TArticulo = New System.Windows.Forms.TextBox()
        Me.LArticulo = New System.Windows.Forms.Label()
        Me.LF_0 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.tsb_eTIQUETAS = New System.Windows.Forms.ToolStripSplitButton()
        Me.RepetirEtiquetasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EtiqToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_TasarDeNuevo = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_SeleccionarAnimal = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_ModificarPesoCanal = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Deshacer = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Apartar = New System.Windows.Forms.ToolStripButton()
        Me.TSB_VerApartados = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSBOpciones = New System.Windows.Forms.ToolStripDropDownButton()
        Me.SolicitarCanalMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditarRegistroMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Cerrar = New System.Windows.Forms.ToolStripButton()
        Me.GrClasificacion = New System.Windows.Forms.GroupBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.RaBMenos = New System.Windows.Forms.RadioButton()
        Me.RaBMas = New System.Windows.Forms.RadioButton()
        Me.RaB = New System.Windows.Forms.RadioButton()
        Me.RaB9 = New System.Windows.Forms.RadioButton()
        Me.RaB8 = New System.Windows.Forms.RadioButton()
        Me.RaB7 = New System.Windows.Forms.RadioButton()
        Me.RaB6 = New System.Windows.Forms.RadioButton()
        Me.RaB5 = New System.Windows.Forms.RadioButton()
        Me.PictF9 = New System.Windows.Forms.PictureBox()
        Me.RaB4 = New System.Windows.Forms.RadioButton()
        Me.RaB3 = New System.Windows.Forms.RadioButton()
        Me.RaB2 = New System.Windows.Forms.RadioButton()
        Me.RaB1 = New System.Windows.Forms.RadioButton()
        Me.PictF1 = New System.Windows.Forms.PictureBox()
        Me.PictF6 = New System.Windows.Forms.PictureBox()
        Me.PictF4 = New System.Windows.Forms.PictureBox()
        Me.PictF8 = New System.Windows.Forms.PictureBox()
        Me.PictF5 = New System.Windows.Forms.PictureBox()
        Me.PictF2 = New System.Windows.Forms.PictureBox()
        Me.PictF3 = New System.Windows.Forms.PictureBox()
        Me.PictF7 = New System.Windows.Forms.PictureBox()
        Me.GrGrasa = New System.Windows.Forms.GroupBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.RaGMenos = New System.Windows.Forms.RadioButton()
        Me.RaGMas = New System.Windows.Forms.RadioButton()
        Me.RaG = New System.Windows.Forms.RadioButton()
        Me.RaG9 = New System.Windows.Forms.RadioButton()
        Me.RaG8 = New System.Windows.Forms.RadioButton()
        Me.RaG7 = New System.Windows.Forms.RadioButton()
        Me.RaG6 = New System.Windows.Forms.RadioButton()
        Me.RaG5 = New System.Windows.Forms.RadioButton()
        Me.RaG4 = New System.Windows.Forms.RadioButton()
        Me.RaG3 = New System.Windows.Forms.RadioButton()
        Me.RaG2 = New System.Windows.Forms.RadioButton()
        Me.RaG1 = New System.Windows.Forms.RadioButton()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.CoClasificacionInternaForzada = New System.Windows.Forms.ComboBox()
        Me.TImporte = New System.Windows.Forms.TextBox()
        Me.LMaquila = New System.Windows.Forms.Label()
        Me.ChPrecioAlzado = New System.Windows.Forms.CheckBox()
        Me.BAplicarPrecio = New System.Windows.Forms.Button()
        Me.LPrecio = New System.Windows.Forms.Label()
        Me.TPrecio = New System.Windows.Forms.TextBox()
        Me.TClasificacion = New System.Windows.Forms.TextBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.BRepetirEtiquetas = New System.Windows.Forms.Button()
        Me.TabC = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.LvInc = New System.Windows.Forms.ListView()
        Me.TS1 = New System.Windows.Forms.ToolStrip()
        Me.TSB_IncLista = New System.Windows.Forms.ToolStripButton()
        Me.TSB_IncCopiar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_IncNuevo = New System.Windows.Forms.ToolStripButton()
        Me.TSB_IncEditar = New System.Windows.Forms.ToolStripButton()
        Me.TSB_IncBorrar = New System.Windows.Forms.ToolStripButton()
        Me.TabPageIntervencion = New System.Windows.Forms.TabPage()
        Me.LUsuarioLiberacion = New System.Windows.Forms.Label()
        Me.LUsuarioIntervencion = New System.Windows.Forms.Label()
        Me.TMotivoIntervencion = New DevExpress.XtraEditors.MemoEdit()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.TFechaLiberacion = New DevExpress.XtraEditors.ButtonEdit()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.TFechaIntervencion = New DevExpress.XtraEditors.ButtonEdit()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.BIntervenir = New DevExpress.XtraEditors.SimpleButton()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TabPesoMediasCanales = New System.Windows.Forms.TabPage()
        Me.GrMediasCanales = New System.Windows.Forms.GroupBox()
        Me.LNetoT = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.LNeto2 = New System.Windows.Forms.Label()
        Me.TBruto2 = New System.Windows.Forms.TextBox()
        Me.LMedia2 = New System.Windows.Forms.Label()
        Me.CoTara2 = New System.Windows.Forms.ComboBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.LNeto1 = New System.Windows.Forms.Label()
        Me.TBruto1 = New System.Windows.Forms.TextBox()
        Me.LMedia1 = New System.Windows.Forms.Label()
        Me.CoTara1 = New System.Windows.Forms.ComboBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.ChMediasCanales = New System.Windows.Forms.CheckBox()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.TSS_TotalHoy = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TSL_TOTALHOY = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TSS_PteSacrificio = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TSL_PteSacrificio = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TSS_Sacrificados = New System.Windows.Forms.ToolStripStatusLabel()
        Me.LSacrificados = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TSS_Pendiente = New System.Windows.Forms.ToolStripStatusLabel()
        Me.LPendiente = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TSS_Apartados = New System.Windows.Forms.ToolStripStatusLabel()
        Me.LApartados = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ChEspecial = New System.Windows.Forms.CheckBox()
        Me.LInfoClasificacion = New System.Windows.Forms.Label()
        Me.CoClasificacionInterna = New System.Windows.Forms.ComboBox()
        Me.LMayor48 = New System.Windows.Forms.Label()
        Me.LMayor24 = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.BGrabar = New System.Windows.Forms.Button()
        Me.LVP = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.GrMasDatos = New System.Windows.Forms.GroupBox()
        Me.LPoblacion = New System.Windows.Forms.Label()
        Me.LLGanaderoAmpliado = New System.Windows.Forms.Label()
        Me.LGanaderoAmpliado = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.LTratanteAmpliado = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.LPeloAmpliado = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.LCrotalAmpliado = New System.Windows.Forms.Label()
        Me.LRito = New System.Windows.Forms.Label()
        Me.LProgramaCalidad = New System.Windows.Forms.Label()
        Me.GrPeso.SuspendLayout()
        Me.GrEtiqueta.SuspendLayout()
        Me.GrDatos.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.GrClasificacion.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictF9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictF1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictF6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictF4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictF8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictF5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictF2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictF3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictF7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrGrasa.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.TabC.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TS1.SuspendLayout()
        Me.TabPageIntervencion.SuspendLayout()
        CType(Me.TMotivoIntervencion.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TFechaLiberacion.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TFechaIntervencion.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        Me.TabPesoMediasCanales.SuspendLayout()
        Me.GrMediasCanales.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrMasDatos.SuspendLayout()
        Me.SuspendLayout()
        '
        'CoEtiquetadora
        '
        Me.CoEtiquetadora.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoEtiquetadora.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CoEtiquetadora.Location = New System.Drawing.Point(106, 40)
        Me.CoEtiquetadora.Name = "CoEtiquetadora"
        Me.CoEtiquetadora.Size = New System.Drawing.Size(100, 21)
        Me.CoEtiquetadora.TabIndex = 5
        '
        'LKJ
        '
        Me.LKJ.AutoSize = True
        Me.LKJ.BackColor = System.Drawing.Color.Transparent
        Me.LKJ.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LKJ.Location = New System.Drawing.Point(212, 16)
        Me.LKJ.Name = "LKJ"
        Me.LKJ.Size = New System.Drawing.Size(21, 13)
        Me.LKJ.TabIndex = 2
        Me.LKJ.Text = "KJ"
        Me.LKJ.Visible = False
        '
        'LEtiqueta
        '
        Me.LEtiqueta.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LEtiqueta.BackColor = System.Drawing.SystemColors.Control
        Me.LEtiqueta.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LEtiqueta.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LEtiqueta.Location = New System.Drawing.Point(215, 40)
        Me.LEtiqueta.Name = "LEtiqueta"
        Me.LEtiqueta.Size = New System.Drawing.Size(126, 21)
        Me.LEtiqueta.TabIndex = 6
        Me.LEtiqueta.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Location = New System.Drawing.Point(10, 43)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(79, 13)
        Me.Label8.TabIndex = 4
        Me.Label8.Text = "Etiquetadora"
        '
        'CoEtiqueta
        '
        Me.CoEtiqueta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoEtiqueta.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CoEtiqueta.Location = New System.Drawing.Point(106, 13)
        Me.CoEtiqueta.Name = "CoEtiqueta"
        Me.CoEtiqueta.Size = New System.Drawing.Size(100, 24)
        Me.CoEtiqueta.TabIndex = 1
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(10, 18)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(54, 13)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Etiqueta"
        '
        'LPesoRecibido
        '
        Me.LPesoRecibido.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LPesoRecibido.Location = New System.Drawing.Point(416, 27)
        Me.LPesoRecibido.Name = "LPesoRecibido"
        Me.LPesoRecibido.Size = New System.Drawing.Size(8, 8)
        Me.LPesoRecibido.TabIndex = 8
        '
        'CoBasculas
        '
        Me.CoBasculas.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoBasculas.Location = New System.Drawing.Point(80, 11)
        Me.CoBasculas.Name = "CoBasculas"
        Me.CoBasculas.Size = New System.Drawing.Size(271, 21)
        Me.CoBasculas.TabIndex = 0
        Me.CoBasculas.TabStop = False
        '
        'TPesoBruto
        '
        Me.TPesoBruto.BackColor = System.Drawing.Color.Yellow
        Me.TPesoBruto.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TPesoBruto.ForeColor = System.Drawing.Color.Maroon
        Me.TPesoBruto.Location = New System.Drawing.Point(221, 34)
        Me.TPesoBruto.Name = "TPesoBruto"
        Me.TPesoBruto.Size = New System.Drawing.Size(130, 38)
        Me.TPesoBruto.TabIndex = 1
        Me.TPesoBruto.Text = "8888.888"
        '
        'LPesoNeto
        '
        Me.LPesoNeto.BackColor = System.Drawing.Color.Yellow
        Me.LPesoNeto.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LPesoNeto.Font = New System.Drawing.Font("Times New Roman", 20.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LPesoNeto.ForeColor = System.Drawing.Color.Maroon
        Me.LPesoNeto.Location = New System.Drawing.Point(155, 73)
        Me.LPesoNeto.Name = "LPesoNeto"
        Me.LPesoNeto.Size = New System.Drawing.Size(196, 39)
        Me.LPesoNeto.TabIndex = 7
        Me.LPesoNeto.Text = "8888.888"
        Me.LPesoNeto.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(6, 91)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(125, 13)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "NETO ANTES OREO"
        '
        'CoTara
        '
        Me.CoTara.BackColor = System.Drawing.Color.Yellow
        Me.CoTara.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CoTara.Location = New System.Drawing.Point(80, 41)
        Me.CoTara.Name = "CoTara"
        Me.CoTara.Size = New System.Drawing.Size(83, 28)
        Me.CoTara.TabIndex = 3
        Me.CoTara.TabStop = False
        '
        'LBruto
        '
        Me.LBruto.AutoSize = True
        Me.LBruto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBruto.Location = New System.Drawing.Point(170, 49)
        Me.LBruto.Name = "LBruto"
        Me.LBruto.Size = New System.Drawing.Size(50, 13)
        Me.LBruto.TabIndex = 4
        Me.LBruto.Text = "&BRUTO"
        '
        'LTara
        '
        Me.LTara.AutoSize = True
        Me.LTara.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LTara.Location = New System.Drawing.Point(6, 49)
        Me.LTara.Name = "LTara"
        Me.LTara.Size = New System.Drawing.Size(40, 13)
        Me.LTara.TabIndex = 2
        Me.LTara.Text = "TARA"
        '
        'GrPeso
        '
        Me.GrPeso.Controls.Add(Me.Label15)
        Me.GrPeso.Controls.Add(Me.LPorcOreo)
        Me.GrPeso.Controls.Add(Me.Label17)
        Me.GrPeso.Controls.Add(Me.LNetoConOreo)
        Me.GrPeso.Controls.Add(Me.ChSolicitarConfirmacionPeso)
        Me.GrPeso.Controls.Add(Me.CoTara)
        Me.GrPeso.Controls.Add(Me.CoBasculas)
        Me.GrPeso.Controls.Add(Me.LTara)
        Me.GrPeso.Controls.Add(Me.LPesoNeto)
        Me.GrPeso.Controls.Add(Me.TPesoBruto)
        Me.GrPeso.Controls.Add(Me.Label5)
        Me.GrPeso.Controls.Add(Me.LBruto)
        Me.GrPeso.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrPeso.Location = New System.Drawing.Point(6, 3)
        Me.GrPeso.Name = "GrPeso"
        Me.GrPeso.Size = New System.Drawing.Size(368, 165)
        Me.GrPeso.TabIndex = 0
        Me.GrPeso.TabStop = False
        Me.GrPeso.Text = "PESO"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(86, 112)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(16, 13)
        Me.Label15.TabIndex = 33
        Me.Label15.Text = "%"
        '
        'LPorcOreo
        '
        Me.LPorcOreo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LPorcOreo.BackColor = System.Drawing.SystemColors.Control
        Me.LPorcOreo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LPorcOreo.Cursor = System.Windows.Forms.Cursors.Default
        Me.LPorcOreo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LPorcOreo.Location = New System.Drawing.Point(40, 108)
        Me.LPorcOreo.Name = "LPorcOreo"
        Me.LPorcOreo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LPorcOreo.Size = New System.Drawing.Size(40, 21)
        Me.LPorcOreo.TabIndex = 32
        Me.ToolTip1.SetToolTip(Me.LPorcOreo, "Sexo")
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(6, 136)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(107, 13)
        Me.Label17.TabIndex = 11
        Me.Label17.Text = "PESO NETO (KG)"
        '
        'LNetoConOreo
        '
        Me.LNetoConOreo.BackColor = System.Drawing.Color.Yellow
        Me.LNetoConOreo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LNetoConOreo.Font = New System.Drawing.Font("Times New Roman", 32.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LNetoConOreo.ForeColor = System.Drawing.Color.Maroon
        Me.LNetoConOreo.Location = New System.Drawing.Point(155, 113)
        Me.LNetoConOreo.Name = "LNetoConOreo"
        Me.LNetoConOreo.Size = New System.Drawing.Size(196, 49)
        Me.LNetoConOreo.TabIndex = 10
        Me.LNetoConOreo.Text = "8888.888"
        Me.LNetoConOreo.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ChSolicitarConfirmacionPeso
        '
        Me.ChSolicitarConfirmacionPeso.AutoSize = True
        Me.ChSolicitarConfirmacionPeso.Checked = True
        Me.ChSolicitarConfirmacionPeso.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChSolicitarConfirmacionPeso.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChSolicitarConfirmacionPeso.Location = New System.Drawing.Point(7, 73)
        Me.ChSolicitarConfirmacionPeso.Name = "ChSolicitarConfirmacionPeso"
        Me.ChSolicitarConfirmacionPeso.Size = New System.Drawing.Size(124, 17)
        Me.ChSolicitarConfirmacionPeso.TabIndex = 9
        Me.ChSolicitarConfirmacionPeso.TabStop = False
        Me.ChSolicitarConfirmacionPeso.Text = "Confirmación manual"
        Me.ChSolicitarConfirmacionPeso.UseVisualStyleBackColor = True
        '
        'LInfoCom
        '
        Me.LInfoCom.AutoSize = True
        Me.LInfoCom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LInfoCom.Location = New System.Drawing.Point(380, 24)
        Me.LInfoCom.Name = "LInfoCom"
        Me.LInfoCom.Size = New System.Drawing.Size(11, 13)
        Me.LInfoCom.TabIndex = 1
        Me.LInfoCom.Text = "."
        '
        'GrEtiqueta
        '
        Me.GrEtiqueta.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrEtiqueta.Controls.Add(Me.CoEtiqueta)
        Me.GrEtiqueta.Controls.Add(Me.LEtiqueta)
        Me.GrEtiqueta.Controls.Add(Me.CoEtiquetadora)
        Me.GrEtiqueta.Controls.Add(Me.Label7)
        Me.GrEtiqueta.Controls.Add(Me.LKJ)
        Me.GrEtiqueta.Controls.Add(Me.Label8)
        Me.GrEtiqueta.Controls.Add(Me.BVerEtiqueta)
        Me.GrEtiqueta.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrEtiqueta.Location = New System.Drawing.Point(15, 11)
        Me.GrEtiqueta.Name = "GrEtiqueta"
        Me.GrEtiqueta.Size = New System.Drawing.Size(347, 139)
        Me.GrEtiqueta.TabIndex = 29
        Me.GrEtiqueta.TabStop = False
        Me.GrEtiqueta.Text = "ETIQUETA"
        '
        'BVerEtiqueta
        '
        Me.BVerEtiqueta.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BVerEtiqueta.BackColor = System.Drawing.SystemColors.Control
        Me.BVerEtiqueta.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BVerEtiqueta.Image = CType(resources.GetObject("BVerEtiqueta.Image"), System.Drawing.Image)
        Me.BVerEtiqueta.Location = New System.Drawing.Point(305, 10)
        Me.BVerEtiqueta.Name = "BVerEtiqueta"
        Me.BVerEtiqueta.Size = New System.Drawing.Size(36, 24)
        Me.BVerEtiqueta.TabIndex = 3
        Me.BVerEtiqueta.UseVisualStyleBackColor = False
        '
        'TimerPeso
        '
        Me.TimerPeso.Interval = 300
        '
        'GrDatos
        '
        Me.GrDatos.Controls.Add(Me.LAnimalesPartida)
        Me.GrDatos.Controls.Add(Me.LIdElem)
        Me.GrDatos.Controls.Add(Me.Label21)
        Me.GrDatos.Controls.Add(Me.LGanadero)
        Me.GrDatos.Controls.Add(Me.LLGanadero)
        Me.GrDatos.Controls.Add(Me.LTratante)
        Me.GrDatos.Controls.Add(Me.LLTratante)
        Me.GrDatos.Controls.Add(Me.LPelo)
        Me.GrDatos.Controls.Add(Me.Label13)
        Me.GrDatos.Controls.Add(Me.Label12)
        Me.GrDatos.Controls.Add(Me.BSiguiente)
        Me.GrDatos.Controls.Add(Me.BAnterior)
        Me.GrDatos.Controls.Add(Me.LSexo)
        Me.GrDatos.Controls.Add(Me.Label11)
        Me.GrDatos.Controls.Add(Me.LFechaMatanza)
        Me.GrDatos.Controls.Add(Me.LEdadMeses)
        Me.GrDatos.Controls.Add(Me.LEdadDias)
        Me.GrDatos.Controls.Add(Me.LFechaNacimiento)
        Me.GrDatos.Controls.Add(Me.LCrotal2)
        Me.GrDatos.Controls.Add(Me.LCrotal)
        Me.GrDatos.Controls.Add(Me.LPaisCri)
        Me.GrDatos.Controls.Add(Me.LPaisOri)
        Me.GrDatos.Controls.Add(Me.CoUbicacion)
        Me.GrDatos.Controls.Add(Me.Label2)
        Me.GrDatos.Controls.Add(Me.LTipoClasificacion)
        Me.GrDatos.Controls.Add(Me.Label3)
        Me.GrDatos.Controls.Add(Me.CoColor)
        Me.GrDatos.Controls.Add(Me.Label10)
        Me.GrDatos.Controls.Add(Me.CoEdad)
        Me.GrDatos.Controls.Add(Me.Label9)
        Me.GrDatos.Controls.Add(Me.LLinea)
        Me.GrDatos.Controls.Add(Me.LId)
        Me.GrDatos.Controls.Add(Me.LOrden)
        Me.GrDatos.Controls.Add(Me.Label1)
        Me.GrDatos.Controls.Add(Me.BArticulo)
        Me.GrDatos.Controls.Add(Me.TArticulo)
        Me.GrDatos.Controls.Add(Me.LArticulo)
        Me.GrDatos.Controls.Add(Me.LF_0)
        Me.GrDatos.Controls.Add(Me.Label6)
        Me.GrDatos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrDatos.Location = New System.Drawing.Point(12, 38)
        Me.GrDatos.Name = "GrDatos"
        Me.GrDatos.Size = New System.Drawing.Size(413, 229)
        Me.GrDatos.TabIndex = 1
        Me.GrDatos.TabStop = False
        Me.GrDatos.Text = "DATOS"
        '
        'LAnimalesPartida
        '
        Me.LAnimalesPartida.BackColor = System.Drawing.Color.Green
        Me.LAnimalesPartida.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LAnimalesPartida.ForeColor = System.Drawing.Color.White
        Me.LAnimalesPartida.Location = New System.Drawing.Point(302, 27)
        Me.LAnimalesPartida.Name = "LAnimalesPartida"
        Me.LAnimalesPartida.Size = New System.Drawing.Size(106, 26)
        Me.LAnimalesPartida.TabIndex = 61
        Me.LAnimalesPartida.Text = "120/120"
        Me.LAnimalesPartida.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.LAnimalesPartida, "Animales de la partida")
        '
        'LIdElem
        '
        Me.LIdElem.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LIdElem.BackColor = System.Drawing.SystemColors.Control
        Me.LIdElem.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LIdElem.Cursor = System.Windows.Forms.Cursors.Default
        Me.LIdElem.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LIdElem.Location = New System.Drawing.Point(88, 207)
        Me.LIdElem.Name = "LIdElem"
        Me.LIdElem.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LIdElem.Size = New System.Drawing.Size(115, 21)
        Me.LIdElem.TabIndex = 37
        Me.ToolTip1.SetToolTip(Me.LIdElem, "Fecha de matanza")
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.SystemColors.Control
        Me.Label21.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label21.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label21.Location = New System.Drawing.Point(8, 211)
        Me.Label21.Name = "Label21"
        Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label21.Size = New System.Drawing.Size(48, 13)
        Me.Label21.TabIndex = 36
        Me.Label21.Text = "Id elem"
        '
        'LGanadero
        '
        Me.LGanadero.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LGanadero.BackColor = System.Drawing.SystemColors.Control
        Me.LGanadero.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LGanadero.Cursor = System.Windows.Forms.Cursors.Default
        Me.LGanadero.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LGanadero.Location = New System.Drawing.Point(268, 203)
        Me.LGanadero.Name = "LGanadero"
        Me.LGanadero.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LGanadero.Size = New System.Drawing.Size(139, 21)
        Me.LGanadero.TabIndex = 35
        Me.ToolTip1.SetToolTip(Me.LGanadero, "Fecha de matanza")
        '
        'LLGanadero
        '
        Me.LLGanadero.AutoSize = True
        Me.LLGanadero.BackColor = System.Drawing.SystemColors.Control
        Me.LLGanadero.Cursor = System.Windows.Forms.Cursors.Default
        Me.LLGanadero.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LLGanadero.Location = New System.Drawing.Point(208, 208)
        Me.LLGanadero.Name = "LLGanadero"
        Me.LLGanadero.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LLGanadero.Size = New System.Drawing.Size(62, 13)
        Me.LLGanadero.TabIndex = 34
        Me.LLGanadero.Text = "Ganadero"
        '
        'LTratante
        '
        Me.LTratante.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LTratante.BackColor = System.Drawing.SystemColors.Control
        Me.LTratante.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LTratante.Cursor = System.Windows.Forms.Cursors.Default
        Me.LTratante.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LTratante.Location = New System.Drawing.Point(268, 182)
        Me.LTratante.Name = "LTratante"
        Me.LTratante.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LTratante.Size = New System.Drawing.Size(139, 21)
        Me.LTratante.TabIndex = 33
        Me.ToolTip1.SetToolTip(Me.LTratante, "Fecha de matanza")
        '
        'LLTratante
        '
        Me.LLTratante.AutoSize = True
        Me.LLTratante.BackColor = System.Drawing.SystemColors.Control
        Me.LLTratante.Cursor = System.Windows.Forms.Cursors.Default
        Me.LLTratante.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LLTratante.Location = New System.Drawing.Point(207, 187)
        Me.LLTratante.Name = "LLTratante"
        Me.LLTratante.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LLTratante.Size = New System.Drawing.Size(55, 13)
        Me.LLTratante.TabIndex = 32
        Me.LLTratante.Text = "Tratante"
        '
        'LPelo
        '
        Me.LPelo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LPelo.BackColor = System.Drawing.SystemColors.Control
        Me.LPelo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LPelo.Cursor = System.Windows.Forms.Cursors.Default
        Me.LPelo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LPelo.Location = New System.Drawing.Point(7, 47)
        Me.LPelo.Name = "LPelo"
        Me.LPelo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LPelo.Size = New System.Drawing.Size(51, 21)
        Me.LPelo.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.LPelo, "Crotal2")
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.SystemColors.Control
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label13.Location = New System.Drawing.Point(214, 123)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(49, 13)
        Me.Label13.TabIndex = 24
        Me.Label13.Text = "Crianza"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label12.Location = New System.Drawing.Point(213, 102)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(44, 13)
        Me.Label12.TabIndex = 21
        Me.Label12.Text = "Origen"
        '
        'BSiguiente
        '
        Me.BSiguiente.Location = New System.Drawing.Point(244, 14)
        Me.BSiguiente.Name = "BSiguiente"
        Me.BSiguiente.Size = New System.Drawing.Size(51, 33)
        Me.BSiguiente.TabIndex = 2
        Me.BSiguiente.TabStop = False
        Me.BSiguiente.Text = ">>"
        Me.BSiguiente.UseVisualStyleBackColor = True
        '
        'BAnterior
        '
        Me.BAnterior.Location = New System.Drawing.Point(7, 14)
        Me.BAnterior.Name = "BAnterior"
        Me.BAnterior.Size = New System.Drawing.Size(51, 33)
        Me.BAnterior.TabIndex = 0
        Me.BAnterior.TabStop = False
        Me.BAnterior.Text = "<<"
        Me.BAnterior.UseVisualStyleBackColor = True
        '
        'LSexo
        '
        Me.LSexo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LSexo.BackColor = System.Drawing.SystemColors.Control
        Me.LSexo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LSexo.Cursor = System.Windows.Forms.Cursors.Default
        Me.LSexo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LSexo.Location = New System.Drawing.Point(377, 161)
        Me.LSexo.Name = "LSexo"
        Me.LSexo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LSexo.Size = New System.Drawing.Size(30, 21)
        Me.LSexo.TabIndex = 31
        Me.ToolTip1.SetToolTip(Me.LSexo, "Sexo")
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label11.Location = New System.Drawing.Point(214, 164)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(36, 13)
        Me.Label11.TabIndex = 28
        Me.Label11.Text = "Edad"
        '
        'LFechaMatanza
        '
        Me.LFechaMatanza.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LFechaMatanza.BackColor = System.Drawing.SystemColors.Control
        Me.LFechaMatanza.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LFechaMatanza.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFechaMatanza.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LFechaMatanza.Location = New System.Drawing.Point(268, 140)
        Me.LFechaMatanza.Name = "LFechaMatanza"
        Me.LFechaMatanza.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFechaMatanza.Size = New System.Drawing.Size(139, 21)
        Me.LFechaMatanza.TabIndex = 27
        Me.ToolTip1.SetToolTip(Me.LFechaMatanza, "Fecha de matanza")
        '
        'LEdadMeses
        '
        Me.LEdadMeses.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LEdadMeses.BackColor = System.Drawing.SystemColors.Control
        Me.LEdadMeses.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LEdadMeses.Cursor = System.Windows.Forms.Cursors.Default
        Me.LEdadMeses.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LEdadMeses.Location = New System.Drawing.Point(321, 161)
        Me.LEdadMeses.Name = "LEdadMeses"
        Me.LEdadMeses.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LEdadMeses.Size = New System.Drawing.Size(50, 21)
        Me.LEdadMeses.TabIndex = 30
        Me.ToolTip1.SetToolTip(Me.LEdadMeses, "Edad (meses)")
        '
        'LEdadDias
        '
        Me.LEdadDias.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LEdadDias.BackColor = System.Drawing.SystemColors.Control
        Me.LEdadDias.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LEdadDias.Cursor = System.Windows.Forms.Cursors.Default
        Me.LEdadDias.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LEdadDias.Location = New System.Drawing.Point(268, 161)
        Me.LEdadDias.Name = "LEdadDias"
        Me.LEdadDias.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LEdadDias.Size = New System.Drawing.Size(50, 21)
        Me.LEdadDias.TabIndex = 29
        Me.ToolTip1.SetToolTip(Me.LEdadDias, "Edad (días)")
        '
        'LFechaNacimiento
        '
        Me.LFechaNacimiento.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LFechaNacimiento.BackColor = System.Drawing.SystemColors.Control
        Me.LFechaNacimiento.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LFechaNacimiento.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFechaNacimiento.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LFechaNacimiento.Location = New System.Drawing.Point(303, 98)
        Me.LFechaNacimiento.Name = "LFechaNacimiento"
        Me.LFechaNacimiento.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFechaNacimiento.Size = New System.Drawing.Size(105, 21)
        Me.LFechaNacimiento.TabIndex = 23
        Me.ToolTip1.SetToolTip(Me.LFechaNacimiento, "Fecha de nacimiento")
        '
        'LCrotal2
        '
        Me.LCrotal2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LCrotal2.BackColor = System.Drawing.SystemColors.Control
        Me.LCrotal2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LCrotal2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LCrotal2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LCrotal2.Location = New System.Drawing.Point(244, 47)
        Me.LCrotal2.Name = "LCrotal2"
        Me.LCrotal2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LCrotal2.Size = New System.Drawing.Size(51, 21)
        Me.LCrotal2.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.LCrotal2, "Crotal2")
        '
        'LCrotal
        '
        Me.LCrotal.BackColor = System.Drawing.SystemColors.Control
        Me.LCrotal.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LCrotal.Cursor = System.Windows.Forms.Cursors.Default
        Me.LCrotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LCrotal.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LCrotal.Location = New System.Drawing.Point(60, 47)
        Me.LCrotal.Name = "LCrotal"
        Me.LCrotal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LCrotal.Size = New System.Drawing.Size(182, 21)
        Me.LCrotal.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.LCrotal, "Crotal")
        '
        'LPaisCri
        '
        Me.LPaisCri.BackColor = System.Drawing.SystemColors.Control
        Me.LPaisCri.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LPaisCri.Cursor = System.Windows.Forms.Cursors.Default
        Me.LPaisCri.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LPaisCri.Location = New System.Drawing.Point(268, 119)
        Me.LPaisCri.Name = "LPaisCri"
        Me.LPaisCri.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LPaisCri.Size = New System.Drawing.Size(32, 21)
        Me.LPaisCri.TabIndex = 25
        Me.ToolTip1.SetToolTip(Me.LPaisCri, "Pais de crianza")
        '
        'LPaisOri
        '
        Me.LPaisOri.BackColor = System.Drawing.SystemColors.Control
        Me.LPaisOri.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LPaisOri.Cursor = System.Windows.Forms.Cursors.Default
        Me.LPaisOri.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LPaisOri.Location = New System.Drawing.Point(268, 98)
        Me.LPaisOri.Name = "LPaisOri"
        Me.LPaisOri.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LPaisOri.Size = New System.Drawing.Size(32, 21)
        Me.LPaisOri.TabIndex = 22
        Me.ToolTip1.SetToolTip(Me.LPaisOri, "Pais de origen")
        '
        'CoUbicacion
        '
        Me.CoUbicacion.FormattingEnabled = True
        Me.CoUbicacion.Location = New System.Drawing.Point(88, 185)
        Me.CoUbicacion.Name = "CoUbicacion"
        Me.CoUbicacion.Size = New System.Drawing.Size(114, 21)
        Me.CoUbicacion.TabIndex = 20
        Me.CoUbicacion.TabStop = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label2.Location = New System.Drawing.Point(8, 188)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(78, 13)
        Me.Label2.TabIndex = 19
        Me.Label2.Text = "Cámara oreo"
        '
        'LTipoClasificacion
        '
        Me.LTipoClasificacion.BackColor = System.Drawing.SystemColors.Control
        Me.LTipoClasificacion.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LTipoClasificacion.Cursor = System.Windows.Forms.Cursors.Default
        Me.LTipoClasificacion.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LTipoClasificacion.Location = New System.Drawing.Point(88, 119)
        Me.LTipoClasificacion.Name = "LTipoClasificacion"
        Me.LTipoClasificacion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LTipoClasificacion.Size = New System.Drawing.Size(114, 21)
        Me.LTipoClasificacion.TabIndex = 14
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label3.Location = New System.Drawing.Point(6, 123)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(70, 13)
        Me.Label3.TabIndex = 13
        Me.Label3.Text = "Tipo clasif."
        '
        'CoColor
        '
        Me.CoColor.FormattingEnabled = True
        Me.CoColor.Location = New System.Drawing.Point(88, 141)
        Me.CoColor.Name = "CoColor"
        Me.CoColor.Size = New System.Drawing.Size(114, 21)
        Me.CoColor.TabIndex = 16
        Me.CoColor.TabStop = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label10.Location = New System.Drawing.Point(6, 144)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(74, 13)
        Me.Label10.TabIndex = 15
        Me.Label10.Text = "Clasif. color"
        '
        'CoEdad
        '
        Me.CoEdad.FormattingEnabled = True
        Me.CoEdad.Location = New System.Drawing.Point(88, 163)
        Me.CoEdad.Name = "CoEdad"
        Me.CoEdad.Size = New System.Drawing.Size(114, 21)
        Me.CoEdad.TabIndex = 18
        Me.CoEdad.TabStop = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label9.Location = New System.Drawing.Point(6, 166)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(74, 13)
        Me.Label9.TabIndex = 17
        Me.Label9.Text = "Clasif. edad"
        '
        'LLinea
        '
        Me.LLinea.BackColor = System.Drawing.SystemColors.Control
        Me.LLinea.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LLinea.Cursor = System.Windows.Forms.Cursors.Default
        Me.LLinea.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LLinea.Location = New System.Drawing.Point(155, 97)
        Me.LLinea.Name = "LLinea"
        Me.LLinea.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LLinea.Size = New System.Drawing.Size(47, 21)
        Me.LLinea.TabIndex = 12
        '
        'LId
        '
        Me.LId.BackColor = System.Drawing.SystemColors.Control
        Me.LId.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LId.Cursor = System.Windows.Forms.Cursors.Default
        Me.LId.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LId.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LId.Location = New System.Drawing.Point(88, 97)
        Me.LId.Name = "LId"
        Me.LId.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LId.Size = New System.Drawing.Size(61, 21)
        Me.LId.TabIndex = 11
        '
        'LOrden
        '
        Me.LOrden.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LOrden.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LOrden.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LOrden.Cursor = System.Windows.Forms.Cursors.Default
        Me.LOrden.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LOrden.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LOrden.Location = New System.Drawing.Point(60, 14)
        Me.LOrden.Name = "LOrden"
        Me.LOrden.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LOrden.Size = New System.Drawing.Size(182, 33)
        Me.LOrden.TabIndex = 1
        Me.LOrden.Text = "2011000001"
        Me.LOrden.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label1.Location = New System.Drawing.Point(6, 101)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(64, 13)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "Nº partida"
        '
        'BArticulo
        '
        Me.BArticulo.BackColor = System.Drawing.SystemColors.Control
        Me.BArticulo.Cursor = System.Windows.Forms.Cursors.Default
        Me.BArticulo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BArticulo.Location = New System.Drawing.Point(169, 72)
        Me.BArticulo.Name = "BArticulo"
        Me.BArticulo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BArticulo.Size = New System.Drawing.Size(33, 24)
        Me.BArticulo.TabIndex = 8
        Me.BArticulo.TabStop = False
        Me.BArticulo.Text = "..."
        Me.BArticulo.UseVisualStyleBackColor = False
        '
        'TArticulo
        '
        Me.TArticulo.AcceptsReturn = True
        Me.TArticulo.BackColor = System.Drawing.SystemColors.Window
        Me.TArticulo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TArticulo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TArticulo.Location = New System.Drawing.Point(88, 73)
        Me.TArticulo.MaxLength = 0
        Me.TArticulo.Name = "TArticulo"
        Me.TArticulo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TArticulo.Size = New System.Drawing.Size(81, 20)
        Me.TArticulo.TabIndex = 7
        Me.TArticulo.TabStop = False
        '
        'LArticulo
        '
        Me.LArticulo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LArticulo.BackColor = System.Drawing.SystemColors.Control
        Me.LArticulo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LArticulo.Cursor = System.Windows.Forms.Cursors.Default
        Me.LArticulo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LArticulo.Location = New System.Drawing.Point(216, 72)
        Me.LArticulo.Name = "LArticulo"
        Me.LArticulo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LArticulo.Size = New System.Drawing.Size(192, 21)
        Me.LArticulo.TabIndex = 9
        '
        'LF_0
        '
        Me.LF_0.AutoSize = True
        Me.LF_0.BackColor = System.Drawing.SystemColors.Control
        Me.LF_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.LF_0.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LF_0.Location = New System.Drawing.Point(6, 76)
        Me.LF_0.Name = "LF_0"
        Me.LF_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LF_0.Size = New System.Drawing.Size(52, 13)
        Me.LF_0.TabIndex = 6
        Me.LF_0.Text = "Artículo"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label6.Location = New System.Drawing.Point(214, 144)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(55, 13)
        Me.Label6.TabIndex = 26
        Me.Label6.Text = "Matanza"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsb_eTIQUETAS, Me.ToolStripSeparator3, Me.TSB_TasarDeNuevo, Me.ToolStripSeparator7, Me.TSB_SeleccionarAnimal, Me.ToolStripSeparator2, Me.TSB_ModificarPesoCanal, Me.TSB_Deshacer, Me.ToolStripSeparator1, Me.TSB_Apartar, Me.TSB_VerApartados, Me.ToolStripSeparator6, Me.TSBOpciones, Me.ToolStripSeparator4, Me.TSB_Cerrar})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(862, 25)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'tsb_eTIQUETAS
        '
        Me.tsb_eTIQUETAS.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RepetirEtiquetasToolStripMenuItem, Me.EtiqToolStripMenuItem})
        Me.tsb_eTIQUETAS.Image = My.Resources.Imagenes.Etiquetas
        Me.tsb_eTIQUETAS.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsb_eTIQUETAS.Name = "tsb_eTIQUETAS"
        Me.tsb_eTIQUETAS.Size = New System.Drawing.Size(87, 22)
        Me.tsb_eTIQUETAS.Text = "Etiquetas"
        '
        'RepetirEtiquetasToolStripMenuItem
        '
        Me.RepetirEtiquetasToolStripMenuItem.Name = "RepetirEtiquetasToolStripMenuItem"
        Me.RepetirEtiquetasToolStripMenuItem.Size = New System.Drawing.Size(175, 22)
        Me.RepetirEtiquetasToolStripMenuItem.Text = "Repetir etiquetas"
        '
        'EtiqToolStripMenuItem
        '
        Me.EtiqToolStripMenuItem.Name = "EtiqToolStripMenuItem"
        Me.EtiqToolStripMenuItem.Size = New System.Drawing.Size(175, 22)
        Me.EtiqToolStripMenuItem.Text = "Etiquetas genéricas"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_TasarDeNuevo
        '
        Me.TSB_TasarDeNuevo.Image = My.Resources.Imagenes.FindHS
        Me.TSB_TasarDeNuevo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_TasarDeNuevo.Name = "TSB_TasarDeNuevo"
        Me.TSB_TasarDeNuevo.Size = New System.Drawing.Size(100, 22)
        Me.TSB_TasarDeNuevo.Text = "Buscar por Nº"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_SeleccionarAnimal
        '
        Me.TSB_SeleccionarAnimal.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSB_SeleccionarAnimal.Image = CType(resources.GetObject("TSB_SeleccionarAnimal.Image"), System.Drawing.Image)
        Me.TSB_SeleccionarAnimal.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_SeleccionarAnimal.Name = "TSB_SeleccionarAnimal"
        Me.TSB_SeleccionarAnimal.Size = New System.Drawing.Size(110, 22)
        Me.TSB_SeleccionarAnimal.Text = "Seleccionar animal"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_ModificarPesoCanal
        '
        Me.TSB_ModificarPesoCanal.Image = My.Resources.Imagenes.Bascula_16
        Me.TSB_ModificarPesoCanal.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_ModificarPesoCanal.Name = "TSB_ModificarPesoCanal"
        Me.TSB_ModificarPesoCanal.Size = New System.Drawing.Size(137, 22)
        Me.TSB_ModificarPesoCanal.Text = "Modificar peso canal"
        Me.TSB_ModificarPesoCanal.Visible = False
        '
        'TSB_Deshacer
        '
        Me.TSB_Deshacer.Image = My.Resources.Imagenes.Edit_UndoHS
        Me.TSB_Deshacer.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Deshacer.Name = "TSB_Deshacer"
        Me.TSB_Deshacer.Size = New System.Drawing.Size(75, 22)
        Me.TSB_Deshacer.Text = "Deshacer"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_Apartar
        '
        Me.TSB_Apartar.Image = My.Resources.Imagenes.Entrar_16
        Me.TSB_Apartar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Apartar.Name = "TSB_Apartar"
        Me.TSB_Apartar.Size = New System.Drawing.Size(122, 22)
        Me.TSB_Apartar.Text = "Apartar de la línea"
        '
        'TSB_VerApartados
        '
        Me.TSB_VerApartados.CheckOnClick = True
        Me.TSB_VerApartados.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSB_VerApartados.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_VerApartados.Name = "TSB_VerApartados"
        Me.TSB_VerApartados.Size = New System.Drawing.Size(100, 22)
        Me.TSB_VerApartados.Text = "Ver los apartados"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'TSBOpciones
        '
        Me.TSBOpciones.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSBOpciones.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SolicitarCanalMenuItem, Me.EditarRegistroMenuItem})
        Me.TSBOpciones.Image = CType(resources.GetObject("TSBOpciones.Image"), System.Drawing.Image)
        Me.TSBOpciones.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSBOpciones.Name = "TSBOpciones"
        Me.TSBOpciones.Size = New System.Drawing.Size(70, 22)
        Me.TSBOpciones.Text = "Opciones"
        '
        'SolicitarCanalMenuItem
        '
        Me.SolicitarCanalMenuItem.CheckOnClick = True
        Me.SolicitarCanalMenuItem.Name = "SolicitarCanalMenuItem"
        Me.SolicitarCanalMenuItem.Size = New System.Drawing.Size(248, 22)
        Me.SolicitarCanalMenuItem.Text = "Solicitar nº de la canal a clasificar"
        '
        'EditarRegistroMenuItem
        '
        Me.EditarRegistroMenuItem.Name = "EditarRegistroMenuItem"
        Me.EditarRegistroMenuItem.Size = New System.Drawing.Size(248, 22)
        Me.EditarRegistroMenuItem.Text = "Editar registro"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_Cerrar
        '
        Me.TSB_Cerrar.Image = My.Resources.Imagenes.Cerrar16
        Me.TSB_Cerrar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Cerrar.Name = "TSB_Cerrar"
        Me.TSB_Cerrar.Size = New System.Drawing.Size(88, 22)
        Me.TSB_Cerrar.Text = "F11 - &Cerrar"
        '
        'GrClasificacion
        '
        Me.GrClasificacion.Controls.Add(Me.GroupBox1)
        Me.GrClasificacion.Controls.Add(Me.RaB9)
        Me.GrClasificacion.Controls.Add(Me.RaB8)
        Me.GrClasificacion.Controls.Add(Me.RaB7)
        Me.GrClasificacion.Controls.Add(Me.RaB6)
        Me.GrClasificacion.Controls.Add(Me.RaB5)
        Me.GrClasificacion.Controls.Add(Me.PictF9)
        Me.GrClasificacion.Controls.Add(Me.RaB4)
        Me.GrClasificacion.Controls.Add(Me.RaB3)
        Me.GrClasificacion.Controls.Add(Me.RaB2)
        Me.GrClasificacion.Controls.Add(Me.RaB1)
        Me.GrClasificacion.Controls.Add(Me.PictF1)
        Me.GrClasificacion.Controls.Add(Me.PictF6)
        Me.GrClasificacion.Controls.Add(Me.PictF4)
        Me.GrClasificacion.Controls.Add(Me.PictF8)
        Me.GrClasificacion.Controls.Add(Me.PictF5)
        Me.GrClasificacion.Controls.Add(Me.PictF2)
        Me.GrClasificacion.Controls.Add(Me.PictF3)
        Me.GrClasificacion.Controls.Add(Me.PictF7)
        Me.GrClasificacion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrClasificacion.Location = New System.Drawing.Point(12, 273)
        Me.GrClasificacion.Name = "GrClasificacion"
        Me.GrClasificacion.Size = New System.Drawing.Size(670, 108)
        Me.GrClasificacion.TabIndex = 32
        Me.GrClasificacion.TabStop = False
        Me.GrClasificacion.Text = "CLASIFICACION"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RaBMenos)
        Me.GroupBox1.Controls.Add(Me.RaBMas)
        Me.GroupBox1.Controls.Add(Me.RaB)
        Me.GroupBox1.Location = New System.Drawing.Point(468, 28)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(196, 74)
        Me.GroupBox1.TabIndex = 42
        Me.GroupBox1.TabStop = False
        '
        'RaBMenos
        '
        Me.RaBMenos.Appearance = System.Windows.Forms.Appearance.Button
        Me.RaBMenos.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RaBMenos.Location = New System.Drawing.Point(6, 10)
        Me.RaBMenos.Name = "RaBMenos"
        Me.RaBMenos.Size = New System.Drawing.Size(60, 60)
        Me.RaBMenos.TabIndex = 38
        Me.RaBMenos.Text = "-"
        Me.RaBMenos.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RaBMenos.UseVisualStyleBackColor = True
        '
        'RaBMas
        '
        Me.RaBMas.Appearance = System.Windows.Forms.Appearance.Button
        Me.RaBMas.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RaBMas.Location = New System.Drawing.Point(128, 10)
        Me.RaBMas.Name = "RaBMas"
        Me.RaBMas.Size = New System.Drawing.Size(60, 60)
        Me.RaBMas.TabIndex = 37
        Me.RaBMas.Text = "+"
        Me.RaBMas.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RaBMas.UseVisualStyleBackColor = True
        '
        'RaB
        '
        Me.RaB.Appearance = System.Windows.Forms.Appearance.Button
        Me.RaB.Checked = True
        Me.RaB.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RaB.Location = New System.Drawing.Point(67, 10)
        Me.RaB.Name = "RaB"
        Me.RaB.Size = New System.Drawing.Size(60, 60)
        Me.RaB.TabIndex = 36
        Me.RaB.TabStop = True
        Me.RaB.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RaB.UseVisualStyleBackColor = True
        '
        'RaB9
        '
        Me.RaB9.Appearance = System.Windows.Forms.Appearance.Button
        Me.RaB9.Location = New System.Drawing.Point(534, 39)
        Me.RaB9.Name = "RaB9"
        Me.RaB9.Size = New System.Drawing.Size(60, 60)
        Me.RaB9.TabIndex = 41
        Me.RaB9.TabStop = True
        Me.RaB9.Text = "F9"
        Me.RaB9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RaB9.UseVisualStyleBackColor = True
        '
        'RaB8
        '
        Me.RaB8.Appearance = System.Windows.Forms.Appearance.Button
        Me.RaB8.Location = New System.Drawing.Point(468, 39)
        Me.RaB8.Name = "RaB8"
        Me.RaB8.Size = New System.Drawing.Size(60, 60)
        Me.RaB8.TabIndex = 40
        Me.RaB8.TabStop = True
        Me.RaB8.Text = "F8"
        Me.RaB8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RaB8.UseVisualStyleBackColor = True
        '
        'RaB7
        '
        Me.RaB7.Appearance = System.Windows.Forms.Appearance.Button
        Me.RaB7.Location = New System.Drawing.Point(402, 39)
        Me.RaB7.Name = "RaB7"
        Me.RaB7.Size = New System.Drawing.Size(60, 60)
        Me.RaB7.TabIndex = 39
        Me.RaB7.TabStop = True
        Me.RaB7.Text = "F7"
        Me.RaB7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RaB7.UseVisualStyleBackColor = True
        '
        'RaB6
        '
        Me.RaB6.Appearance = System.Windows.Forms.Appearance.Button
        Me.RaB6.Location = New System.Drawing.Point(336, 39)
        Me.RaB6.Name = "RaB6"
        Me.RaB6.Size = New System.Drawing.Size(60, 60)
        Me.RaB6.TabIndex = 38
        Me.RaB6.TabStop = True
        Me.RaB6.Text = "F6"
        Me.RaB6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RaB6.UseVisualStyleBackColor = True
        '
        'RaB5
        '
        Me.RaB5.Appearance = System.Windows.Forms.Appearance.Button
        Me.RaB5.Location = New System.Drawing.Point(270, 39)
        Me.RaB5.Name = "RaB5"
        Me.RaB5.Size = New System.Drawing.Size(60, 60)
        Me.RaB5.TabIndex = 37
        Me.RaB5.TabStop = True
        Me.RaB5.Text = "F5"
        Me.RaB5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RaB5.UseVisualStyleBackColor = True
        '
        'PictF9
        '
        Me.PictF9.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictF9.Image = CType(resources.GetObject("PictF9.Image"), System.Drawing.Image)
        Me.PictF9.Location = New System.Drawing.Point(554, 14)
        Me.PictF9.Name = "PictF9"
        Me.PictF9.Size = New System.Drawing.Size(24, 24)
        Me.PictF9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictF9.TabIndex = 27
        Me.PictF9.TabStop = False
        '
        'RaB4
        '
        Me.RaB4.Appearance = System.Windows.Forms.Appearance.Button
        Me.RaB4.Location = New System.Drawing.Point(204, 39)
        Me.RaB4.Name = "RaB4"
        Me.RaB4.Size = New System.Drawing.Size(60, 60)
        Me.RaB4.TabIndex = 36
        Me.RaB4.TabStop = True
        Me.RaB4.Text = "F4"
        Me.RaB4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RaB4.UseVisualStyleBackColor = True
        '
        'RaB3
        '
        Me.RaB3.Appearance = System.Windows.Forms.Appearance.Button
        Me.RaB3.Location = New System.Drawing.Point(138, 39)
        Me.RaB3.Name = "RaB3"
        Me.RaB3.Size = New System.Drawing.Size(60, 60)
        Me.RaB3.TabIndex = 35
        Me.RaB3.TabStop = True
        Me.RaB3.Text = "F3"
        Me.RaB3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RaB3.UseVisualStyleBackColor = True
        '
        'RaB2
        '
        Me.RaB2.Appearance = System.Windows.Forms.Appearance.Button
        Me.RaB2.Location = New System.Drawing.Point(72, 39)
        Me.RaB2.Name = "RaB2"
        Me.RaB2.Size = New System.Drawing.Size(60, 60)
        Me.RaB2.TabIndex = 34
        Me.RaB2.TabStop = True
        Me.RaB2.Text = "F2"
        Me.RaB2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RaB2.UseVisualStyleBackColor = True
        '
        'RaB1
        '
        Me.RaB1.Appearance = System.Windows.Forms.Appearance.Button
        Me.RaB1.Location = New System.Drawing.Point(6, 39)
        Me.RaB1.Name = "RaB1"
        Me.RaB1.Size = New System.Drawing.Size(60, 60)
        Me.RaB1.TabIndex = 33
        Me.RaB1.TabStop = True
        Me.RaB1.Text = "F1"
        Me.RaB1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RaB1.UseVisualStyleBackColor = True
        '
        'PictF1
        '
        Me.PictF1.Image = My.Resources.Imagenes.GraficoF1
        Me.PictF1.Location = New System.Drawing.Point(26, 14)
        Me.PictF1.Name = "PictF1"
        Me.PictF1.Size = New System.Drawing.Size(24, 24)
        Me.PictF1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictF1.TabIndex = 32
        Me.PictF1.TabStop = False
        '
        'PictF6
        '
        Me.PictF6.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictF6.Image = My.Resources.Imagenes.GraficoF6
        Me.PictF6.Location = New System.Drawing.Point(356, 14)
        Me.PictF6.Name = "PictF6"
        Me.PictF6.Size = New System.Drawing.Size(24, 24)
        Me.PictF6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictF6.TabIndex = 30
        Me.PictF6.TabStop = False
        '
        'PictF4
        '
        Me.PictF4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictF4.Image = CType(resources.GetObject("PictF4.Image"), System.Drawing.Image)
        Me.PictF4.Location = New System.Drawing.Point(224, 14)
        Me.PictF4.Name = "PictF4"
        Me.PictF4.Size = New System.Drawing.Size(24, 24)
        Me.PictF4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictF4.TabIndex = 26
        Me.PictF4.TabStop = False
        '
        'PictF8
        '
        Me.PictF8.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictF8.Image = CType(resources.GetObject("PictF8.Image"), System.Drawing.Image)
        Me.PictF8.Location = New System.Drawing.Point(488, 14)
        Me.PictF8.Name = "PictF8"
        Me.PictF8.Size = New System.Drawing.Size(24, 24)
        Me.PictF8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictF8.TabIndex = 26
        Me.PictF8.TabStop = False
        '
        'PictF5
        '
        Me.PictF5.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictF5.Image = CType(resources.GetObject("PictF5.Image"), System.Drawing.Image)
        Me.PictF5.Location = New System.Drawing.Point(290, 14)
        Me.PictF5.Name = "PictF5"
        Me.PictF5.Size = New System.Drawing.Size(24, 24)
        Me.PictF5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictF5.TabIndex = 29
        Me.PictF5.TabStop = False
        '
        'PictF2
        '
        Me.PictF2.Image = CType(resources.GetObject("PictF2.Image"), System.Drawing.Image)
        Me.PictF2.Location = New System.Drawing.Point(92, 14)
        Me.PictF2.Name = "PictF2"
        Me.PictF2.Size = New System.Drawing.Size(24, 24)
        Me.PictF2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictF2.TabIndex = 27
        Me.PictF2.TabStop = False
        '
        'PictF3
        '
        Me.PictF3.Image = CType(resources.GetObject("PictF3.Image"), System.Drawing.Image)
        Me.PictF3.Location = New System.Drawing.Point(158, 14)
        Me.PictF3.Name = "PictF3"
        Me.PictF3.Size = New System.Drawing.Size(24, 24)
        Me.PictF3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictF3.TabIndex = 28
        Me.PictF3.TabStop = False
        '
        'PictF7
        '
        Me.PictF7.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictF7.Image = CType(resources.GetObject("PictF7.Image"), System.Drawing.Image)
        Me.PictF7.Location = New System.Drawing.Point(422, 14)
        Me.PictF7.Name = "PictF7"
        Me.PictF7.Size = New System.Drawing.Size(24, 24)
        Me.PictF7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictF7.TabIndex = 25
        Me.PictF7.TabStop = False
        '
        'GrGrasa
        '
        Me.GrGrasa.Controls.Add(Me.GroupBox3)
        Me.GrGrasa.Controls.Add(Me.RaG9)
        Me.GrGrasa.Controls.Add(Me.RaG8)
        Me.GrGrasa.Controls.Add(Me.RaG7)
        Me.GrGrasa.Controls.Add(Me.RaG6)
        Me.GrGrasa.Controls.Add(Me.RaG5)
        Me.GrGrasa.Controls.Add(Me.RaG4)
        Me.GrGrasa.Controls.Add(Me.RaG3)
        Me.GrGrasa.Controls.Add(Me.RaG2)
        Me.GrGrasa.Controls.Add(Me.RaG1)
        Me.GrGrasa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrGrasa.Location = New System.Drawing.Point(12, 385)
        Me.GrGrasa.Name = "GrGrasa"
        Me.GrGrasa.Size = New System.Drawing.Size(670, 85)
        Me.GrGrasa.TabIndex = 34
        Me.GrGrasa.TabStop = False
        Me.GrGrasa.Text = "GRASA"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.RaGMenos)
        Me.GroupBox3.Controls.Add(Me.RaGMas)
        Me.GroupBox3.Controls.Add(Me.RaG)
        Me.GroupBox3.Location = New System.Drawing.Point(468, 7)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(196, 72)
        Me.GroupBox3.TabIndex = 42
        Me.GroupBox3.TabStop = False
        '
        'RaGMenos
        '
        Me.RaGMenos.Appearance = System.Windows.Forms.Appearance.Button
        Me.RaGMenos.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RaGMenos.Location = New System.Drawing.Point(6, 9)
        Me.RaGMenos.Name = "RaGMenos"
        Me.RaGMenos.Size = New System.Drawing.Size(60, 60)
        Me.RaGMenos.TabIndex = 38
        Me.RaGMenos.Text = "-"
        Me.RaGMenos.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RaGMenos.UseVisualStyleBackColor = True
        '
        'RaGMas
        '
        Me.RaGMas.Appearance = System.Windows.Forms.Appearance.Button
        Me.RaGMas.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RaGMas.Location = New System.Drawing.Point(128, 9)
        Me.RaGMas.Name = "RaGMas"
        Me.RaGMas.Size = New System.Drawing.Size(60, 60)
        Me.RaGMas.TabIndex = 37
        Me.RaGMas.Text = "+"
        Me.RaGMas.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RaGMas.UseVisualStyleBackColor = True
        '
        'RaG
        '
        Me.RaG.Appearance = System.Windows.Forms.Appearance.Button
        Me.RaG.Checked = True
        Me.RaG.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RaG.Location = New System.Drawing.Point(67, 9)
        Me.RaG.Name = "RaG"
        Me.RaG.Size = New System.Drawing.Size(60, 60)
        Me.RaG.TabIndex = 36
        Me.RaG.TabStop = True
        Me.RaG.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RaG.UseVisualStyleBackColor = True
        '
        'RaG9
        '
        Me.RaG9.Appearance = System.Windows.Forms.Appearance.Button
        Me.RaG9.Location = New System.Drawing.Point(534, 16)
        Me.RaG9.Name = "RaG9"
        Me.RaG9.Size = New System.Drawing.Size(60, 60)
        Me.RaG9.TabIndex = 41
        Me.RaG9.TabStop = True
        Me.RaG9.Text = "F9"
        Me.RaG9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RaG9.UseVisualStyleBackColor = True
        '
        'RaG8
        '
        Me.RaG8.Appearance = System.Windows.Forms.Appearance.Button
        Me.RaG8.Location = New System.Drawing.Point(468, 16)
        Me.RaG8.Name = "RaG8"
        Me.RaG8.Size = New System.Drawing.Size(60, 60)
        Me.RaG8.TabIndex = 40
        Me.RaG8.TabStop = True
        Me.RaG8.Text = "F8"
        Me.RaG8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RaG8.UseVisualStyleBackColor = True
        '
        'RaG7
        '
        Me.RaG7.Appearance = System.Windows.Forms.Appearance.Button
        Me.RaG7.Location = New System.Drawing.Point(402, 16)
        Me.RaG7.Name = "RaG7"
        Me.RaG7.Size = New System.Drawing.Size(60, 60)
        Me.RaG7.TabIndex = 39
        Me.RaG7.TabStop = True
        Me.RaG7.Text = "F7"
        Me.RaG7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RaG7.UseVisualStyleBackColor = True
        '
        'RaG6
        '
        Me.RaG6.Appearance = System.Windows.Forms.Appearance.Button
        Me.RaG6.Location = New System.Drawing.Point(336, 16)
        Me.RaG6.Name = "RaG6"
        Me.RaG6.Size = New System.Drawing.Size(60, 60)
        Me.RaG6.TabIndex = 38
        Me.RaG6.TabStop = True
        Me.RaG6.Text = "F6"
        Me.RaG6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RaG6.UseVisualStyleBackColor = True
        '
        'RaG5
        '
        Me.RaG5.Appearance = System.Windows.Forms.Appearance.Button
        Me.RaG5.Location = New System.Drawing.Point(270, 16)
        Me.RaG5.Name = "RaG5"
        Me.RaG5.Size = New System.Drawing.Size(60, 60)
        Me.RaG5.TabIndex = 37
        Me.RaG5.TabStop = True
        Me.RaG5.Text = "F5"
        Me.RaG5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RaG5.UseVisualStyleBackColor = True
        '
        'RaG4
        '
        Me.RaG4.Appearance = System.Windows.Forms.Appearance.Button
        Me.RaG4.Location = New System.Drawing.Point(204, 16)
        Me.RaG4.Name = "RaG4"
        Me.RaG4.Size = New System.Drawing.Size(60, 60)
        Me.RaG4.TabIndex = 36
        Me.RaG4.TabStop = True
        Me.RaG4.Text = "F4"
        Me.RaG4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RaG4.UseVisualStyleBackColor = True
        '
        'RaG3
        '
        Me.RaG3.Appearance = System.Windows.Forms.Appearance.Button
        Me.RaG3.Location = New System.Drawing.Point(138, 16)
        Me.RaG3.Name = "RaG3"
        Me.RaG3.Size = New System.Drawing.Size(60, 60)
        Me.RaG3.TabIndex = 35
        Me.RaG3.TabStop = True
        Me.RaG3.Text = "F3"
        Me.RaG3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RaG3.UseVisualStyleBackColor = True
        '
        'RaG2
        '
        Me.RaG2.Appearance = System.Windows.Forms.Appearance.Button
        Me.RaG2.Location = New System.Drawing.Point(72, 16)
        Me.RaG2.Name = "RaG2"
        Me.RaG2.Size = New System.Drawing.Size(60, 60)
        Me.RaG2.TabIndex = 34
        Me.RaG2.TabStop = True
        Me.RaG2.Text = "F2"
        Me.RaG2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RaG2.UseVisualStyleBackColor = True
        '
        'RaG1
        '
        Me.RaG1.Appearance = System.Windows.Forms.Appearance.Button
        Me.RaG1.Location = New System.Drawing.Point(6, 16)
        Me.RaG1.Name = "RaG1"
        Me.RaG1.Size = New System.Drawing.Size(60, 60)
        Me.RaG1.TabIndex = 33
        Me.RaG1.TabStop = True
        Me.RaG1.Text = "F1"
        Me.RaG1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RaG1.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label14)
        Me.GroupBox4.Controls.Add(Me.Label4)
        Me.GroupBox4.Controls.Add(Me.CoClasificacionInternaForzada)
        Me.GroupBox4.Controls.Add(Me.TImporte)
        Me.GroupBox4.Controls.Add(Me.LMaquila)
        Me.GroupBox4.Controls.Add(Me.ChPrecioAlzado)
        Me.GroupBox4.Controls.Add(Me.BAplicarPrecio)
        Me.GroupBox4.Controls.Add(Me.LPrecio)
        Me.GroupBox4.Controls.Add(Me.TPrecio)
        Me.GroupBox4.Controls.Add(Me.TClasificacion)
        Me.GroupBox4.Location = New System.Drawing.Point(12, 470)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(578, 72)
        Me.GroupBox4.TabIndex = 6
        Me.GroupBox4.TabStop = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.SystemColors.Control
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label14.Location = New System.Drawing.Point(385, 11)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(42, 13)
        Me.Label14.TabIndex = 9
        Me.Label14.Text = "Importe"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label4.Location = New System.Drawing.Point(465, 11)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(101, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Clasificación interna"
        '
        'CoClasificacionInternaForzada
        '
        Me.CoClasificacionInternaForzada.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoClasificacionInternaForzada.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CoClasificacionInternaForzada.FormattingEnabled = True
        Me.CoClasificacionInternaForzada.Location = New System.Drawing.Point(474, 27)
        Me.CoClasificacionInternaForzada.Name = "CoClasificacionInternaForzada"
        Me.CoClasificacionInternaForzada.Size = New System.Drawing.Size(75, 32)
        Me.CoClasificacionInternaForzada.TabIndex = 6
        '
        'TImporte
        '
        Me.TImporte.BackColor = System.Drawing.SystemColors.Window
        Me.TImporte.Enabled = False
        Me.TImporte.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TImporte.ForeColor = System.Drawing.Color.Maroon
        Me.TImporte.Location = New System.Drawing.Point(310, 25)
        Me.TImporte.Name = "TImporte"
        Me.TImporte.Size = New System.Drawing.Size(118, 29)
        Me.TImporte.TabIndex = 5
        Me.TImporte.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LMaquila
        '
        Me.LMaquila.AutoSize = True
        Me.LMaquila.BackColor = System.Drawing.SystemColors.Control
        Me.LMaquila.Cursor = System.Windows.Forms.Cursors.Default
        Me.LMaquila.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LMaquila.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LMaquila.Location = New System.Drawing.Point(194, 26)
        Me.LMaquila.Name = "LMaquila"
        Me.LMaquila.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LMaquila.Size = New System.Drawing.Size(110, 25)
        Me.LMaquila.TabIndex = 2
        Me.LMaquila.Text = "MAQUILA"
        Me.LMaquila.Visible = False
        '
        'ChPrecioAlzado
        '
        Me.ChPrecioAlzado.AutoSize = True
        Me.ChPrecioAlzado.Location = New System.Drawing.Point(231, 8)
        Me.ChPrecioAlzado.Name = "ChPrecioAlzado"
        Me.ChPrecioAlzado.Size = New System.Drawing.Size(112, 17)
        Me.ChPrecioAlzado.TabIndex = 2
        Me.ChPrecioAlzado.Text = "PRECIO ALZADO"
        Me.ChPrecioAlzado.UseVisualStyleBackColor = True
        '
        'BAplicarPrecio
        '
        Me.BAplicarPrecio.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BAplicarPrecio.Location = New System.Drawing.Point(269, 25)
        Me.BAplicarPrecio.Name = "BAplicarPrecio"
        Me.BAplicarPrecio.Size = New System.Drawing.Size(40, 29)
        Me.BAplicarPrecio.TabIndex = 4
        Me.BAplicarPrecio.TabStop = False
        Me.BAplicarPrecio.Text = "€"
        Me.BAplicarPrecio.UseVisualStyleBackColor = True
        '
        'LPrecio
        '
        Me.LPrecio.AutoSize = True
        Me.LPrecio.BackColor = System.Drawing.SystemColors.Control
        Me.LPrecio.Cursor = System.Windows.Forms.Cursors.Default
        Me.LPrecio.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LPrecio.Location = New System.Drawing.Point(166, 10)
        Me.LPrecio.Name = "LPrecio"
        Me.LPrecio.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LPrecio.Size = New System.Drawing.Size(37, 13)
        Me.LPrecio.TabIndex = 1
        Me.LPrecio.Text = "Precio"
        '
        'TPrecio
        '
        Me.TPrecio.BackColor = System.Drawing.SystemColors.Window
        Me.TPrecio.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TPrecio.ForeColor = System.Drawing.Color.Maroon
        Me.TPrecio.Location = New System.Drawing.Point(163, 25)
        Me.TPrecio.Name = "TPrecio"
        Me.TPrecio.Size = New System.Drawing.Size(101, 29)
        Me.TPrecio.TabIndex = 3
        Me.TPrecio.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TClasificacion
        '
        Me.TClasificacion.BackColor = System.Drawing.Color.Yellow
        Me.TClasificacion.Font = New System.Drawing.Font("Microsoft Sans Serif", 30.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TClasificacion.ForeColor = System.Drawing.Color.Maroon
        Me.TClasificacion.Location = New System.Drawing.Point(6, 13)
        Me.TClasificacion.Name = "TClasificacion"
        Me.TClasificacion.Size = New System.Drawing.Size(151, 53)
        Me.TClasificacion.TabIndex = 0
        Me.TClasificacion.Text = "R+2+"
        Me.TClasificacion.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'BRepetirEtiquetas
        '
        Me.BRepetirEtiquetas.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BRepetirEtiquetas.BackColor = System.Drawing.SystemColors.Control
        Me.BRepetirEtiquetas.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BRepetirEtiquetas.Image = My.Resources.Imagenes.Etiquetas
        Me.BRepetirEtiquetas.Location = New System.Drawing.Point(779, 499)
        Me.BRepetirEtiquetas.Name = "BRepetirEtiquetas"
        Me.BRepetirEtiquetas.Size = New System.Drawing.Size(51, 45)
        Me.BRepetirEtiquetas.TabIndex = 58
        Me.BRepetirEtiquetas.TabStop = False
        Me.BRepetirEtiquetas.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.BRepetirEtiquetas, "Repetir etiquetas")
        Me.BRepetirEtiquetas.UseVisualStyleBackColor = False
        '
        'TabC
        '
        Me.TabC.Controls.Add(Me.TabPage1)
        Me.TabC.Controls.Add(Me.TabPage2)
        Me.TabC.Controls.Add(Me.TabPageIntervencion)
        Me.TabC.Controls.Add(Me.TabPage3)
        Me.TabC.Controls.Add(Me.TabPesoMediasCanales)
        Me.TabC.Location = New System.Drawing.Point(444, 30)
        Me.TabC.Name = "TabC"
        Me.TabC.SelectedIndex = 0
        Me.TabC.Size = New System.Drawing.Size(388, 197)
        Me.TabC.TabIndex = 2
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GrPeso)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(380, 171)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Peso"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.LvInc)
        Me.TabPage2.Controls.Add(Me.TS1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(380, 171)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Incidencias"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'LvInc
        '
        Me.LvInc.BackColor = System.Drawing.SystemColors.Window
        Me.LvInc.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LvInc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LvInc.FullRowSelect = True
        Me.LvInc.GridLines = True
        Me.LvInc.HideSelection = False
        Me.LvInc.Location = New System.Drawing.Point(3, 28)
        Me.LvInc.Name = "LvInc"
        Me.LvInc.Size = New System.Drawing.Size(374, 140)
        Me.LvInc.TabIndex = 57
        Me.LvInc.UseCompatibleStateImageBehavior = False
        Me.LvInc.View = System.Windows.Forms.View.Details
        '
        'TS1
        '
        Me.TS1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_IncLista, Me.TSB_IncCopiar, Me.ToolStripSeparator5, Me.TSB_IncNuevo, Me.TSB_IncEditar, Me.TSB_IncBorrar})
        Me.TS1.Location = New System.Drawing.Point(3, 3)
        Me.TS1.Name = "TS1"
        Me.TS1.Size = New System.Drawing.Size(374, 25)
        Me.TS1.TabIndex = 52
        Me.TS1.Text = "ToolStrip1"
        '
        'TSB_IncLista
        '
        Me.TSB_IncLista.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_IncLista.Image = My.Resources.Imagenes.RehacerLista_16
        Me.TSB_IncLista.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_IncLista.Name = "TSB_IncLista"
        Me.TSB_IncLista.Size = New System.Drawing.Size(23, 22)
        Me.TSB_IncLista.Text = "Rehacer lista"
        '
        'TSB_IncCopiar
        '
        Me.TSB_IncCopiar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_IncCopiar.Image = My.Resources.Imagenes.CopyHS
        Me.TSB_IncCopiar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_IncCopiar.Name = "TSB_IncCopiar"
        Me.TSB_IncCopiar.Size = New System.Drawing.Size(23, 22)
        Me.TSB_IncCopiar.Text = "ToolStripButton1"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_IncNuevo
        '
        Me.TSB_IncNuevo.Image = My.Resources.Imagenes.NewDocumentHS
        Me.TSB_IncNuevo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_IncNuevo.Name = "TSB_IncNuevo"
        Me.TSB_IncNuevo.Size = New System.Drawing.Size(62, 22)
        Me.TSB_IncNuevo.Text = "Nuevo"
        '
        'TSB_IncEditar
        '
        Me.TSB_IncEditar.Image = My.Resources.Imagenes.openHS
        Me.TSB_IncEditar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_IncEditar.Name = "TSB_IncEditar"
        Me.TSB_IncEditar.Size = New System.Drawing.Size(57, 22)
        Me.TSB_IncEditar.Text = "Editar"
        '
        'TSB_IncBorrar
        '
        Me.TSB_IncBorrar.Image = My.Resources.Imagenes.DeleteHS
        Me.TSB_IncBorrar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_IncBorrar.Name = "TSB_IncBorrar"
        Me.TSB_IncBorrar.Size = New System.Drawing.Size(59, 22)
        Me.TSB_IncBorrar.Text = "Borrar"
        '
        'TabPageIntervencion
        '
        Me.TabPageIntervencion.Controls.Add(Me.LUsuarioLiberacion)
        Me.TabPageIntervencion.Controls.Add(Me.LUsuarioIntervencion)
        Me.TabPageIntervencion.Controls.Add(Me.TMotivoIntervencion)
        Me.TabPageIntervencion.Controls.Add(Me.Label37)
        Me.TabPageIntervencion.Controls.Add(Me.TFechaLiberacion)
        Me.TabPageIntervencion.Controls.Add(Me.Label36)
        Me.TabPageIntervencion.Controls.Add(Me.TFechaIntervencion)
        Me.TabPageIntervencion.Controls.Add(Me.Label35)
        Me.TabPageIntervencion.Controls.Add(Me.BIntervenir)
        Me.TabPageIntervencion.Location = New System.Drawing.Point(4, 22)
        Me.TabPageIntervencion.Name = "TabPageIntervencion"
        Me.TabPageIntervencion.Size = New System.Drawing.Size(380, 171)
        Me.TabPageIntervencion.TabIndex = 4
        Me.TabPageIntervencion.Text = "Intervención"
        Me.TabPageIntervencion.UseVisualStyleBackColor = True
        '
        'LUsuarioLiberacion
        '
        Me.LUsuarioLiberacion.AutoSize = True
        Me.LUsuarioLiberacion.Location = New System.Drawing.Point(231, 39)
        Me.LUsuarioLiberacion.Name = "LUsuarioLiberacion"
        Me.LUsuarioLiberacion.Size = New System.Drawing.Size(16, 13)
        Me.LUsuarioLiberacion.TabIndex = 20
        Me.LUsuarioLiberacion.Text = "..."
        '
        'LUsuarioIntervencion
        '
        Me.LUsuarioIntervencion.AutoSize = True
        Me.LUsuarioIntervencion.Location = New System.Drawing.Point(231, 13)
        Me.LUsuarioIntervencion.Name = "LUsuarioIntervencion"
        Me.LUsuarioIntervencion.Size = New System.Drawing.Size(16, 13)
        Me.LUsuarioIntervencion.TabIndex = 19
        Me.LUsuarioIntervencion.Text = "..."
        '
        'TMotivoIntervencion
        '
        Me.TMotivoIntervencion.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TMotivoIntervencion.Location = New System.Drawing.Point(12, 80)
        Me.TMotivoIntervencion.Name = "TMotivoIntervencion"
        Me.TMotivoIntervencion.Properties.ReadOnly = True
        Me.TMotivoIntervencion.Size = New System.Drawing.Size(361, 83)
        Me.TMotivoIntervencion.TabIndex = 18
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(9, 64)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(39, 13)
        Me.Label37.TabIndex = 17
        Me.Label37.Text = "Motivo"
        '
        'TFechaLiberacion
        '
        Me.TFechaLiberacion.Enabled = False
        Me.TFechaLiberacion.Location = New System.Drawing.Point(110, 36)
        Me.TFechaLiberacion.Name = "TFechaLiberacion"
        Me.TFechaLiberacion.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TFechaLiberacion.Size = New System.Drawing.Size(117, 20)
        Me.TFechaLiberacion.TabIndex = 16
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(9, 39)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(88, 13)
        Me.Label36.TabIndex = 15
        Me.Label36.Text = "Fecha liberación "
        '
        'TFechaIntervencion
        '
        Me.TFechaIntervencion.Enabled = False
        Me.TFechaIntervencion.Location = New System.Drawing.Point(110, 10)
        Me.TFechaIntervencion.Name = "TFechaIntervencion"
        Me.TFechaIntervencion.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TFechaIntervencion.Size = New System.Drawing.Size(117, 20)
        Me.TFechaIntervencion.TabIndex = 14
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(9, 13)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(98, 13)
        Me.Label35.TabIndex = 13
        Me.Label35.Text = "Fecha intervención"
        '
        'BIntervenir
        '
        Me.BIntervenir.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BIntervenir.Location = New System.Drawing.Point(273, 11)
        Me.BIntervenir.Name = "BIntervenir"
        Me.BIntervenir.Size = New System.Drawing.Size(100, 50)
        Me.BIntervenir.TabIndex = 11
        Me.BIntervenir.Text = "Intervenir canal"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.GrEtiqueta)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(380, 171)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Etiqueta"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'TabPesoMediasCanales
        '
        Me.TabPesoMediasCanales.Controls.Add(Me.GrMediasCanales)
        Me.TabPesoMediasCanales.Controls.Add(Me.ChMediasCanales)
        Me.TabPesoMediasCanales.Location = New System.Drawing.Point(4, 22)
        Me.TabPesoMediasCanales.Name = "TabPesoMediasCanales"
        Me.TabPesoMediasCanales.Size = New System.Drawing.Size(380, 171)
        Me.TabPesoMediasCanales.TabIndex = 3
        Me.TabPesoMediasCanales.Text = "Medias canales"
        Me.TabPesoMediasCanales.UseVisualStyleBackColor = True
        '
        'GrMediasCanales
        '
        Me.GrMediasCanales.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrMediasCanales.Controls.Add(Me.LNetoT)
        Me.GrMediasCanales.Controls.Add(Me.Label29)
        Me.GrMediasCanales.Controls.Add(Me.LNeto2)
        Me.GrMediasCanales.Controls.Add(Me.TBruto2)
        Me.GrMediasCanales.Controls.Add(Me.LMedia2)
        Me.GrMediasCanales.Controls.Add(Me.CoTara2)
        Me.GrMediasCanales.Controls.Add(Me.Label25)
        Me.GrMediasCanales.Controls.Add(Me.Label24)
        Me.GrMediasCanales.Controls.Add(Me.LNeto1)
        Me.GrMediasCanales.Controls.Add(Me.TBruto1)
        Me.GrMediasCanales.Controls.Add(Me.LMedia1)
        Me.GrMediasCanales.Controls.Add(Me.CoTara1)
        Me.GrMediasCanales.Controls.Add(Me.Label20)
        Me.GrMediasCanales.Location = New System.Drawing.Point(3, 24)
        Me.GrMediasCanales.Name = "GrMediasCanales"
        Me.GrMediasCanales.Size = New System.Drawing.Size(374, 141)
        Me.GrMediasCanales.TabIndex = 1
        Me.GrMediasCanales.TabStop = False
        Me.GrMediasCanales.Visible = False
        '
        'LNetoT
        '
        Me.LNetoT.BackColor = System.Drawing.Color.Yellow
        Me.LNetoT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LNetoT.Font = New System.Drawing.Font("Times New Roman", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LNetoT.ForeColor = System.Drawing.Color.Maroon
        Me.LNetoT.Location = New System.Drawing.Point(264, 96)
        Me.LNetoT.Name = "LNetoT"
        Me.LNetoT.Size = New System.Drawing.Size(104, 31)
        Me.LNetoT.TabIndex = 18
        Me.LNetoT.Text = "8888.888"
        Me.LNetoT.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(92, 107)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(161, 13)
        Me.Label29.TabIndex = 16
        Me.Label29.Text = "TOTAL CANAL COMPLETA"
        '
        'LNeto2
        '
        Me.LNeto2.BackColor = System.Drawing.Color.Yellow
        Me.LNeto2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LNeto2.Font = New System.Drawing.Font("Times New Roman", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LNeto2.ForeColor = System.Drawing.Color.Maroon
        Me.LNeto2.Location = New System.Drawing.Point(264, 54)
        Me.LNeto2.Name = "LNeto2"
        Me.LNeto2.Size = New System.Drawing.Size(104, 31)
        Me.LNeto2.TabIndex = 14
        Me.LNeto2.Text = "8888.888"
        Me.LNeto2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'TBruto2
        '
        Me.TBruto2.BackColor = System.Drawing.Color.Yellow
        Me.TBruto2.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TBruto2.ForeColor = System.Drawing.Color.Maroon
        Me.TBruto2.Location = New System.Drawing.Point(161, 54)
        Me.TBruto2.Name = "TBruto2"
        Me.TBruto2.Size = New System.Drawing.Size(97, 32)
        Me.TBruto2.TabIndex = 13
        Me.TBruto2.Text = "8888.888"
        '
        'LMedia2
        '
        Me.LMedia2.AutoSize = True
        Me.LMedia2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LMedia2.Location = New System.Drawing.Point(6, 63)
        Me.LMedia2.Name = "LMedia2"
        Me.LMedia2.Size = New System.Drawing.Size(62, 13)
        Me.LMedia2.TabIndex = 12
        Me.LMedia2.Text = "2ª MEDIA"
        '
        'CoTara2
        '
        Me.CoTara2.BackColor = System.Drawing.Color.Yellow
        Me.CoTara2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CoTara2.Location = New System.Drawing.Point(72, 55)
        Me.CoTara2.Name = "CoTara2"
        Me.CoTara2.Size = New System.Drawing.Size(83, 28)
        Me.CoTara2.TabIndex = 11
        Me.CoTara2.TabStop = False
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(293, 9)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(41, 13)
        Me.Label25.TabIndex = 10
        Me.Label25.Text = "NETO"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(190, 9)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(50, 13)
        Me.Label24.TabIndex = 9
        Me.Label24.Text = "BRUTO"
        '
        'LNeto1
        '
        Me.LNeto1.BackColor = System.Drawing.Color.Yellow
        Me.LNeto1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LNeto1.Font = New System.Drawing.Font("Times New Roman", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LNeto1.ForeColor = System.Drawing.Color.Maroon
        Me.LNeto1.Location = New System.Drawing.Point(264, 24)
        Me.LNeto1.Name = "LNeto1"
        Me.LNeto1.Size = New System.Drawing.Size(104, 31)
        Me.LNeto1.TabIndex = 8
        Me.LNeto1.Text = "8888.888"
        Me.LNeto1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'TBruto1
        '
        Me.TBruto1.BackColor = System.Drawing.Color.Yellow
        Me.TBruto1.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TBruto1.ForeColor = System.Drawing.Color.Maroon
        Me.TBruto1.Location = New System.Drawing.Point(161, 24)
        Me.TBruto1.Name = "TBruto1"
        Me.TBruto1.Size = New System.Drawing.Size(97, 32)
        Me.TBruto1.TabIndex = 7
        Me.TBruto1.Text = "8888.888"
        '
        'LMedia1
        '
        Me.LMedia1.AutoSize = True
        Me.LMedia1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LMedia1.Location = New System.Drawing.Point(6, 33)
        Me.LMedia1.Name = "LMedia1"
        Me.LMedia1.Size = New System.Drawing.Size(62, 13)
        Me.LMedia1.TabIndex = 6
        Me.LMedia1.Text = "1ª MEDIA"
        '
        'CoTara1
        '
        Me.CoTara1.BackColor = System.Drawing.Color.Yellow
        Me.CoTara1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CoTara1.Location = New System.Drawing.Point(72, 25)
        Me.CoTara1.Name = "CoTara1"
        Me.CoTara1.Size = New System.Drawing.Size(83, 28)
        Me.CoTara1.TabIndex = 5
        Me.CoTara1.TabStop = False
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(87, 9)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(40, 13)
        Me.Label20.TabIndex = 4
        Me.Label20.Text = "TARA"
        '
        'ChMediasCanales
        '
        Me.ChMediasCanales.AutoSize = True
        Me.ChMediasCanales.Location = New System.Drawing.Point(112, 7)
        Me.ChMediasCanales.Name = "ChMediasCanales"
        Me.ChMediasCanales.Size = New System.Drawing.Size(149, 17)
        Me.ChMediasCanales.TabIndex = 0
        Me.ChMediasCanales.Text = "Pesar MEDIAS CANALES"
        Me.ChMediasCanales.UseVisualStyleBackColor = True
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSS_TotalHoy, Me.TSL_TOTALHOY, Me.TSS_PteSacrificio, Me.TSL_PteSacrificio, Me.TSS_Sacrificados, Me.LSacrificados, Me.TSS_Pendiente, Me.LPendiente, Me.TSS_Apartados, Me.LApartados})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 547)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(862, 22)
        Me.StatusStrip1.TabIndex = 45
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'TSS_TotalHoy
        '
        Me.TSS_TotalHoy.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSS_TotalHoy.Name = "TSS_TotalHoy"
        Me.TSS_TotalHoy.Size = New System.Drawing.Size(127, 17)
        Me.TSS_TotalHoy.Text = "TOTAL PARA HOY:"
        '
        'TSL_TOTALHOY
        '
        Me.TSL_TOTALHOY.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSL_TOTALHOY.Name = "TSL_TOTALHOY"
        Me.TSL_TOTALHOY.Size = New System.Drawing.Size(20, 17)
        Me.TSL_TOTALHOY.Text = "..."
        '
        'TSS_PteSacrificio
        '
        Me.TSS_PteSacrificio.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSS_PteSacrificio.Name = "TSS_PteSacrificio"
        Me.TSS_PteSacrificio.Size = New System.Drawing.Size(199, 17)
        Me.TSS_PteSacrificio.Text = "PENDIENTES DE SACRIFICIO: "
        '
        'TSL_PteSacrificio
        '
        Me.TSL_PteSacrificio.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSL_PteSacrificio.Name = "TSL_PteSacrificio"
        Me.TSL_PteSacrificio.Size = New System.Drawing.Size(20, 17)
        Me.TSL_PteSacrificio.Text = "..."
        '
        'TSS_Sacrificados
        '
        Me.TSS_Sacrificados.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSS_Sacrificados.Name = "TSS_Sacrificados"
        Me.TSS_Sacrificados.Size = New System.Drawing.Size(141, 17)
        Me.TSS_Sacrificados.Text = "SACRIFICADOS HOY:"
        '
        'LSacrificados
        '
        Me.LSacrificados.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LSacrificados.Name = "LSacrificados"
        Me.LSacrificados.Size = New System.Drawing.Size(20, 17)
        Me.LSacrificados.Text = "..."
        '
        'TSS_Pendiente
        '
        Me.TSS_Pendiente.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSS_Pendiente.Name = "TSS_Pendiente"
        Me.TSS_Pendiente.Size = New System.Drawing.Size(97, 17)
        Me.TSS_Pendiente.Text = "Ptes. clasificar:"
        '
        'LPendiente
        '
        Me.LPendiente.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LPendiente.Name = "LPendiente"
        Me.LPendiente.Size = New System.Drawing.Size(20, 17)
        Me.LPendiente.Text = "..."
        '
        'TSS_Apartados
        '
        Me.TSS_Apartados.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSS_Apartados.Name = "TSS_Apartados"
        Me.TSS_Apartados.Size = New System.Drawing.Size(74, 17)
        Me.TSS_Apartados.Text = "Apartados:"
        '
        'LApartados
        '
        Me.LApartados.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LApartados.Name = "LApartados"
        Me.LApartados.Size = New System.Drawing.Size(20, 17)
        Me.LApartados.Text = "..."
        '
        'ChEspecial
        '
        Me.ChEspecial.AutoSize = True
        Me.ChEspecial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChEspecial.Location = New System.Drawing.Point(449, 231)
        Me.ChEspecial.Name = "ChEspecial"
        Me.ChEspecial.Size = New System.Drawing.Size(273, 17)
        Me.ChEspecial.TabIndex = 3
        Me.ChEspecial.TabStop = False
        Me.ChEspecial.Text = "ESPECIAL (Alim. tradicional, grasa amarilla)"
        Me.ChEspecial.UseVisualStyleBackColor = True
        '
        'LInfoClasificacion
        '
        Me.LInfoClasificacion.AutoSize = True
        Me.LInfoClasificacion.BackColor = System.Drawing.SystemColors.Control
        Me.LInfoClasificacion.Cursor = System.Windows.Forms.Cursors.Default
        Me.LInfoClasificacion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LInfoClasificacion.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LInfoClasificacion.Location = New System.Drawing.Point(531, 254)
        Me.LInfoClasificacion.Name = "LInfoClasificacion"
        Me.LInfoClasificacion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LInfoClasificacion.Size = New System.Drawing.Size(101, 13)
        Me.LInfoClasificacion.TabIndex = 5
        Me.LInfoClasificacion.Text = "InfoClasificacion"
        '
        'CoClasificacionInterna
        '
        Me.CoClasificacionInterna.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoClasificacionInterna.Enabled = False
        Me.CoClasificacionInterna.FormattingEnabled = True
        Me.CoClasificacionInterna.Location = New System.Drawing.Point(447, 250)
        Me.CoClasificacionInterna.Name = "CoClasificacionInterna"
        Me.CoClasificacionInterna.Size = New System.Drawing.Size(82, 21)
        Me.CoClasificacionInterna.TabIndex = 4
        Me.CoClasificacionInterna.TabStop = False
        '
        'LMayor48
        '
        Me.LMayor48.AutoSize = True
        Me.LMayor48.BackColor = System.Drawing.Color.Red
        Me.LMayor48.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LMayor48.ForeColor = System.Drawing.Color.White
        Me.LMayor48.Location = New System.Drawing.Point(656, 473)
        Me.LMayor48.Name = "LMayor48"
        Me.LMayor48.Size = New System.Drawing.Size(118, 25)
        Me.LMayor48.TabIndex = 55
        Me.LMayor48.Text = ">48 meses"
        Me.LMayor48.Visible = False
        '
        'LMayor24
        '
        Me.LMayor24.AutoSize = True
        Me.LMayor24.BackColor = System.Drawing.Color.Red
        Me.LMayor24.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LMayor24.ForeColor = System.Drawing.Color.White
        Me.LMayor24.Location = New System.Drawing.Point(641, 473)
        Me.LMayor24.Name = "LMayor24"
        Me.LMayor24.Size = New System.Drawing.Size(118, 25)
        Me.LMayor24.TabIndex = 56
        Me.LMayor24.Text = ">24 meses"
        Me.LMayor24.Visible = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox2.Image = My.Resources.Imagenes.GraficoF10
        Me.PictureBox2.Location = New System.Drawing.Point(604, 510)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(24, 24)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2.TabIndex = 33
        Me.PictureBox2.TabStop = False
        '
        'BGrabar
        '
        Me.BGrabar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BGrabar.BackColor = System.Drawing.SystemColors.Control
        Me.BGrabar.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BGrabar.Image = CType(resources.GetObject("BGrabar.Image"), System.Drawing.Image)
        Me.BGrabar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BGrabar.Location = New System.Drawing.Point(630, 499)
        Me.BGrabar.Name = "BGrabar"
        Me.BGrabar.Size = New System.Drawing.Size(143, 46)
        Me.BGrabar.TabIndex = 7
        Me.BGrabar.Text = "&Grabar pesada"
        Me.BGrabar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BGrabar.UseVisualStyleBackColor = False
        '
        'LVP
        '
        Me.LVP.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2})
        Me.LVP.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LVP.GridLines = True
        Me.LVP.Location = New System.Drawing.Point(688, 273)
        Me.LVP.Name = "LVP"
        Me.LVP.Size = New System.Drawing.Size(165, 197)
        Me.LVP.TabIndex = 57
        Me.LVP.TabStop = False
        Me.LVP.UseCompatibleStateImageBehavior = False
        Me.LVP.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Canal"
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Pelo"
        Me.ColumnHeader2.Width = 81
        '
        'GrMasDatos
        '
        Me.GrMasDatos.Controls.Add(Me.LPoblacion)
        Me.GrMasDatos.Controls.Add(Me.LLGanaderoAmpliado)
        Me.GrMasDatos.Controls.Add(Me.LGanaderoAmpliado)
        Me.GrMasDatos.Controls.Add(Me.Label19)
        Me.GrMasDatos.Controls.Add(Me.LTratanteAmpliado)
        Me.GrMasDatos.Controls.Add(Me.Label18)
        Me.GrMasDatos.Controls.Add(Me.LPeloAmpliado)
        Me.GrMasDatos.Controls.Add(Me.Label16)
        Me.GrMasDatos.Controls.Add(Me.LCrotalAmpliado)
        Me.GrMasDatos.Location = New System.Drawing.Point(8, 272)
        Me.GrMasDatos.Name = "GrMasDatos"
        Me.GrMasDatos.Size = New System.Drawing.Size(674, 198)
        Me.GrMasDatos.TabIndex = 10
        Me.GrMasDatos.TabStop = False
        Me.GrMasDatos.Visible = False
        '
        'LPoblacion
        '
        Me.LPoblacion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LPoblacion.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LPoblacion.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LPoblacion.Cursor = System.Windows.Forms.Cursors.Default
        Me.LPoblacion.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LPoblacion.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LPoblacion.Location = New System.Drawing.Point(100, 147)
        Me.LPoblacion.Name = "LPoblacion"
        Me.LPoblacion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LPoblacion.Size = New System.Drawing.Size(555, 33)
        Me.LPoblacion.TabIndex = 14
        Me.LPoblacion.Text = "..."
        Me.LPoblacion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LLGanaderoAmpliado
        '
        Me.LLGanaderoAmpliado.AutoSize = True
        Me.LLGanaderoAmpliado.BackColor = System.Drawing.SystemColors.Control
        Me.LLGanaderoAmpliado.Cursor = System.Windows.Forms.Cursors.Default
        Me.LLGanaderoAmpliado.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LLGanaderoAmpliado.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LLGanaderoAmpliado.Location = New System.Drawing.Point(8, 121)
        Me.LLGanaderoAmpliado.Name = "LLGanaderoAmpliado"
        Me.LLGanaderoAmpliado.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LLGanaderoAmpliado.Size = New System.Drawing.Size(89, 20)
        Me.LLGanaderoAmpliado.TabIndex = 13
        Me.LLGanaderoAmpliado.Text = "Ganadero"
        '
        'LGanaderoAmpliado
        '
        Me.LGanaderoAmpliado.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LGanaderoAmpliado.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LGanaderoAmpliado.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LGanaderoAmpliado.Cursor = System.Windows.Forms.Cursors.Default
        Me.LGanaderoAmpliado.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LGanaderoAmpliado.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LGanaderoAmpliado.Location = New System.Drawing.Point(100, 112)
        Me.LGanaderoAmpliado.Name = "LGanaderoAmpliado"
        Me.LGanaderoAmpliado.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LGanaderoAmpliado.Size = New System.Drawing.Size(555, 33)
        Me.LGanaderoAmpliado.TabIndex = 12
        Me.LGanaderoAmpliado.Text = "..."
        Me.LGanaderoAmpliado.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.SystemColors.Control
        Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label19.Location = New System.Drawing.Point(8, 86)
        Me.Label19.Name = "Label19"
        Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label19.Size = New System.Drawing.Size(77, 20)
        Me.Label19.TabIndex = 11
        Me.Label19.Text = "Tratante"
        '
        'LTratanteAmpliado
        '
        Me.LTratanteAmpliado.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LTratanteAmpliado.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LTratanteAmpliado.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LTratanteAmpliado.Cursor = System.Windows.Forms.Cursors.Default
        Me.LTratanteAmpliado.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LTratanteAmpliado.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LTratanteAmpliado.Location = New System.Drawing.Point(100, 77)
        Me.LTratanteAmpliado.Name = "LTratanteAmpliado"
        Me.LTratanteAmpliado.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LTratanteAmpliado.Size = New System.Drawing.Size(555, 33)
        Me.LTratanteAmpliado.TabIndex = 10
        Me.LTratanteAmpliado.Text = "..."
        Me.LTratanteAmpliado.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.SystemColors.Control
        Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label18.Location = New System.Drawing.Point(8, 30)
        Me.Label18.Name = "Label18"
        Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label18.Size = New System.Drawing.Size(55, 20)
        Me.Label18.TabIndex = 9
        Me.Label18.Text = "PELO"
        '
        'LPeloAmpliado
        '
        Me.LPeloAmpliado.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LPeloAmpliado.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LPeloAmpliado.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LPeloAmpliado.Cursor = System.Windows.Forms.Cursors.Default
        Me.LPeloAmpliado.Font = New System.Drawing.Font("Microsoft Sans Serif", 30.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LPeloAmpliado.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LPeloAmpliado.Location = New System.Drawing.Point(100, 16)
        Me.LPeloAmpliado.Name = "LPeloAmpliado"
        Me.LPeloAmpliado.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LPeloAmpliado.Size = New System.Drawing.Size(193, 46)
        Me.LPeloAmpliado.TabIndex = 8
        Me.LPeloAmpliado.Text = "..."
        Me.LPeloAmpliado.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.SystemColors.Control
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label16.Location = New System.Drawing.Point(298, 36)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(79, 20)
        Me.Label16.TabIndex = 7
        Me.Label16.Text = "CROTAL"
        '
        'LCrotalAmpliado
        '
        Me.LCrotalAmpliado.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LCrotalAmpliado.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LCrotalAmpliado.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LCrotalAmpliado.Cursor = System.Windows.Forms.Cursors.Default
        Me.LCrotalAmpliado.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LCrotalAmpliado.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LCrotalAmpliado.Location = New System.Drawing.Point(391, 29)
        Me.LCrotalAmpliado.Name = "LCrotalAmpliado"
        Me.LCrotalAmpliado.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LCrotalAmpliado.Size = New System.Drawing.Size(264, 33)
        Me.LCrotalAmpliado.TabIndex = 2
        Me.LCrotalAmpliado.Text = "..."
        Me.LCrotalAmpliado.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LRito
        '
        Me.LRito.AutoSize = True
        Me.LRito.BackColor = System.Drawing.SystemColors.Control
        Me.LRito.Cursor = System.Windows.Forms.Cursors.Default
        Me.LRito.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LRito.ForeColor = System.Drawing.Color.Red
        Me.LRito.Location = New System.Drawing.Point(734, 233)
        Me.LRito.Name = "LRito"
        Me.LRito.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LRito.Size = New System.Drawing.Size(91, 29)
        Me.LRito.TabIndex = 59
        Me.LRito.Text = "HALAL"
        '
        'LProgramaCalidad
        '
        Me.LProgramaCalidad.AutoSize = True
        Me.LProgramaCalidad.BackColor = System.Drawing.Color.Red
        Me.LProgramaCalidad.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LProgramaCalidad.ForeColor = System.Drawing.Color.White
        Me.LProgramaCalidad.Location = New System.Drawing.Point(682, 473)
        Me.LProgramaCalidad.Name = "LProgramaCalidad"
        Me.LProgramaCalidad.Size = New System.Drawing.Size(106, 25)
        Me.LProgramaCalidad.TabIndex = 60
        Me.LProgramaCalidad.Text = "CALIDAD"
        Me.LProgramaCalidad.Visible = False
        '
        'FMatVClasificacion
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(862, 569)
        Me.Controls.Add(Me.LProgramaCalidad)
        Me.Controls.Add(Me.LRito)
        Me.Controls.Add(Me.BRepetirEtiquetas)
        Me.Controls.Add(Me.GrMasDatos)
        Me.Controls.Add(Me.LVP)
        Me.Controls.Add(Me.LMayor48)
        Me.Controls.Add(Me.LInfoCom)
        Me.Controls.Add(Me.LMayor24)
        Me.Controls.Add(Me.CoClasificacionInterna)
        Me.Controls.Add(Me.LPesoRecibido)
        Me.Controls.Add(Me.LInfoClasificacion)
        Me.Controls.Add(Me.ChEspecial)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.TabC)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GrGrasa)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.GrClasificacion)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.GrDatos)
        Me.Controls.Add(Me.BGrabar)
        Me.KeyPreview = True
        Me.Name = "FMatVClasificacion"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Clasificación de matanza"
        Me.GrPeso.ResumeLayout(False)
        Me.GrPeso.PerformLayout()
        Me.GrEtiqueta.ResumeLayout(False)
        Me.GrEtiqueta.PerformLayout()
        Me.GrDatos.ResumeLayout(False)
        Me.GrDatos.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.GrClasificacion.ResumeLayout(False)
        Me.GrClasificacion.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.PictF9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictF1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictF6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictF4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictF8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictF5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictF2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictF3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictF7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrGrasa.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.TabC.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TS1.ResumeLayout(False)
        Me.TS1.PerformLayout()
        Me.TabPageIntervencion.ResumeLayout(False)
        Me.TabPageIntervencion.PerformLayout()
        CType(Me.TMotivoIntervencion.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TFechaLiberacion.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TFechaIntervencion.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPesoMediasCanales.ResumeLayout(False)
        Me.TabPesoMediasCanales.PerformLayout()
        Me.GrMediasCanales.ResumeLayout(False)
        Me.GrMediasCanales.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrMasDatos.ResumeLayout(False)
        Me.GrMasDatos.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
End Namespace
