Namespace StrTrazabilidad
Partial Class FMatVPartidaLinea
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar utilizando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FMatVPartidaLinea))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ChProgramaCalidad = New System.Windows.Forms.CheckBox()
        Me.TGuia = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.TPrecinto3 = New System.Windows.Forms.TextBox()
        Me.TPrecinto2 = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.TPrecinto1 = New System.Windows.Forms.TextBox()
        Me.ChBajaAnteMortem = New System.Windows.Forms.CheckBox()
        Me.LRazaNombre = New System.Windows.Forms.Label()
        Me.LSexoNombre = New System.Windows.Forms.Label()
        Me.CoEstado = New System.Windows.Forms.ComboBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.GrSacrificio = New System.Windows.Forms.GroupBox()
        Me.CoRito = New System.Windows.Forms.ComboBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.LPesoNeto = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.LClasificacion = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.LOrdenMatanza = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.LFechaMatanza = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LExplotacion = New System.Windows.Forms.Label()
        Me.GrCrianza = New System.Windows.Forms.GroupBox()
        Me.LPais = New System.Windows.Forms.Label()
        Me.LProvincia = New System.Windows.Forms.Label()
        Me.LPaisCri = New System.Windows.Forms.Label()
        Me.TNumeroPelo = New System.Windows.Forms.TextBox()
        Me.TMarcaPelo = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.LCodTerceroUltimaExpl = New System.Windows.Forms.Label()
        Me.TCodTerceroUltimaExpl = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.BCodTerceroUltimaExpl = New System.Windows.Forms.Button()
        Me.ChMantenerUltimaExplotacion = New System.Windows.Forms.CheckBox()
        Me.TUltimaExplotacion = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.TPaisCri = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.BPaisCri = New System.Windows.Forms.Button()
        Me.GrNacimiento = New System.Windows.Forms.GroupBox()
        Me.LClasifEdadNombre = New System.Windows.Forms.Label()
        Me.CoClasifEdad = New System.Windows.Forms.ComboBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.LPaisOri = New System.Windows.Forms.Label()
        Me.LCodTerceroNacimiento = New System.Windows.Forms.Label()
        Me.TCodTerceroNacimiento = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.BCodTerceroNacimiento = New System.Windows.Forms.Button()
        Me.TPaisOri = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.BPaisOri = New System.Windows.Forms.Button()
        Me.TFechaNacimiento = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.BFechaNacimiento = New System.Windows.Forms.Button()
        Me.ChMantenerExplotacion = New System.Windows.Forms.CheckBox()
        Me.TCrotalMadre = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TExplotacionNacimiento = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.LMeses = New System.Windows.Forms.Label()
        Me.LDias = New System.Windows.Forms.Label()
        Me.GrDocumentos = New System.Windows.Forms.GroupBox()
        Me.Ch10 = New System.Windows.Forms.CheckBox()
        Me.Ch9 = New System.Windows.Forms.CheckBox()
        Me.Ch8 = New System.Windows.Forms.CheckBox()
        Me.Ch7 = New System.Windows.Forms.CheckBox()
        Me.Ch6 = New System.Windows.Forms.CheckBox()
        Me.Ch5 = New System.Windows.Forms.CheckBox()
        Me.Ch4 = New System.Windows.Forms.CheckBox()
        Me.Ch3 = New System.Windows.Forms.CheckBox()
        Me.Ch2 = New System.Windows.Forms.CheckBox()
        Me.Ch1 = New System.Windows.Forms.CheckBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.CoEstadoVet = New System.Windows.Forms.ComboBox()
        Me.ChAutorizacion = New System.Windows.Forms.CheckBox()
        Me.ChConduce = New System.Windows.Forms.CheckBox()
        Me.ChGuia = New System.Windows.Forms.CheckBox()
        Me.ChDeclaracion = New System.Windows.Forms.CheckBox()
        Me.ChHojaSaneamiento = New System.Windows.Forms.CheckBox()
        Me.ChDib = New System.Windows.Forms.CheckBox()
        Me.LMayor1 = New System.Windows.Forms.Label()
        Me.LMayor = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.CoSeguro = New System.Windows.Forms.ComboBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.LArticulo = New System.Windows.Forms.Label()
        Me.BCodArticulo = New System.Windows.Forms.Button()
        Me.TCodArticulo = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TCrotal2 = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.BRaza = New System.Windows.Forms.Button()
        Me.TRaza = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.BSexo = New System.Windows.Forms.Button()
        Me.TSexo = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TCrotal = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TCodigo = New System.Windows.Forms.TextBox()
        Me.TObsHigados = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.TObservacion = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.TSB_Grabar = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Cerrar = New System.Windows.Forms.ToolStripButton()
        Me.PanelTop = New System.Windows.Forms.Panel()
        Me.BEditarRegistro = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.LCreadoPor = New System.Windows.Forms.Label()
        Me.LFechaCreacion = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.LLinea = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.LPartida = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ChCanalIntervenida = New DevExpress.XtraEditors.CheckEdit()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabDatos = New System.Windows.Forms.TabPage()
        Me.TabPageDecomisos = New System.Windows.Forms.TabPage()
        Me.LvInc = New System.Windows.Forms.ListView()
        Me.TS1 = New System.Windows.Forms.ToolStrip()
        Me.TSB_IncLista = New System.Windows.Forms.ToolStripButton()
        Me.TSB_IncCopiar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_IncNuevo = New System.Windows.Forms.ToolStripButton()
        Me.TSB_IncEditar = New System.Windows.Forms.ToolStripButton()
        Me.TSB_IncBorrar = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Decomisos = New System.Windows.Forms.ToolStripButton()
        Me.PanelDecTop = New DevExpress.XtraEditors.PanelControl()
        Me.ChPiel = New DevExpress.XtraEditors.CheckEdit()
        Me.ChCabeza = New DevExpress.XtraEditors.CheckEdit()
        Me.ChDigestivo = New DevExpress.XtraEditors.CheckEdit()
        Me.ChCorazon = New DevExpress.XtraEditors.CheckEdit()
        Me.ChRinon = New DevExpress.XtraEditors.CheckEdit()
        Me.ChPulmon = New DevExpress.XtraEditors.CheckEdit()
        Me.ChHigado = New DevExpress.XtraEditors.CheckEdit()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.PanelTopIntervencion = New DevExpress.XtraEditors.PanelControl()
        Me.LUsuarioLiberacion = New System.Windows.Forms.Label()
        Me.LUsuarioIntervencion = New System.Windows.Forms.Label()
        Me.BLiberar = New DevExpress.XtraEditors.SimpleButton()
        Me.BIntervenir = New DevExpress.XtraEditors.SimpleButton()
        Me.TMotivoIntervencion = New DevExpress.XtraEditors.MemoEdit()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.TFechaLiberacion = New DevExpress.XtraEditors.ButtonEdit()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.TFechaIntervencion = New DevExpress.XtraEditors.ButtonEdit()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.TabPageObservaciones = New System.Windows.Forms.TabPage()
        Me.GroupBox1.SuspendLayout
        Me.GroupBox2.SuspendLayout
        Me.GrSacrificio.SuspendLayout
        Me.GrCrianza.SuspendLayout
        Me.GrNacimiento.SuspendLayout
        Me.GrDocumentos.SuspendLayout
        Me.ToolStrip1.SuspendLayout
        Me.PanelTop.SuspendLayout
        Me.GroupBox3.SuspendLayout
        CType(Me.ChCanalIntervenida.Properties,System.ComponentModel.ISupportInitialize).BeginInit
        Me.TabControl1.SuspendLayout
        Me.TabDatos.SuspendLayout
        Me.TabPageDecomisos.SuspendLayout
        Me.TS1.SuspendLayout
        CType(Me.PanelDecTop,System.ComponentModel.ISupportInitialize).BeginInit
        Me.PanelDecTop.SuspendLayout
        CType(Me.ChPiel.Properties,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.ChCabeza.Properties,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.ChDigestivo.Properties,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.ChCorazon.Properties,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.ChRinon.Properties,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.ChPulmon.Properties,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.ChHigado.Properties,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.PanelTopIntervencion,System.ComponentModel.ISupportInitialize).BeginInit
        Me.PanelTopIntervencion.SuspendLayout
        CType(Me.TMotivoIntervencion.Properties,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.TFechaLiberacion.Properties,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.TFechaIntervencion.Properties,System.ComponentModel.ISupportInitialize).BeginInit
        Me.TabPageObservaciones.SuspendLayout
        Me.SuspendLayout
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top  _
            Or System.Windows.Forms.AnchorStyles.Bottom)  _
            Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.ChProgramaCalidad)
        Me.GroupBox1.Controls.Add(Me.TGuia)
        Me.GroupBox1.Controls.Add(Me.Label33)
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Controls.Add(Me.ChBajaAnteMortem)
        Me.GroupBox1.Controls.Add(Me.LRazaNombre)
        Me.GroupBox1.Controls.Add(Me.LSexoNombre)
        Me.GroupBox1.Controls.Add(Me.CoEstado)
        Me.GroupBox1.Controls.Add(Me.Label19)
        Me.GroupBox1.Controls.Add(Me.GrSacrificio)
        Me.GroupBox1.Controls.Add(Me.LExplotacion)
        Me.GroupBox1.Controls.Add(Me.GrCrianza)
        Me.GroupBox1.Controls.Add(Me.GrNacimiento)
        Me.GroupBox1.Controls.Add(Me.GrDocumentos)
        Me.GroupBox1.Controls.Add(Me.LMayor1)
        Me.GroupBox1.Controls.Add(Me.LMayor)
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Controls.Add(Me.CoSeguro)
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Controls.Add(Me.LArticulo)
        Me.GroupBox1.Controls.Add(Me.BCodArticulo)
        Me.GroupBox1.Controls.Add(Me.TCodArticulo)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.TCrotal2)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.BRaza)
        Me.GroupBox1.Controls.Add(Me.TRaza)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.BSexo)
        Me.GroupBox1.Controls.Add(Me.TSexo)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.TCrotal)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.TCodigo)
        Me.GroupBox1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GroupBox1.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(820, 482)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = false
        Me.GroupBox1.Text = "Datos de la línea"
        '
        'ChProgramaCalidad
        '
        Me.ChProgramaCalidad.AutoSize = true
        Me.ChProgramaCalidad.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChProgramaCalidad.Location = New System.Drawing.Point(692, 146)
        Me.ChProgramaCalidad.Name = "ChProgramaCalidad"
        Me.ChProgramaCalidad.Size = New System.Drawing.Size(108, 17)
        Me.ChProgramaCalidad.TabIndex = 35
        Me.ChProgramaCalidad.TabStop = false
        Me.ChProgramaCalidad.Text = "Programa calidad"
        Me.ChProgramaCalidad.UseVisualStyleBackColor = true
        '
        'TGuia
        '
        Me.TGuia.Location = New System.Drawing.Point(78, 244)
        Me.TGuia.Name = "TGuia"
        Me.TGuia.Size = New System.Drawing.Size(121, 20)
        Me.TGuia.TabIndex = 34
        '
        'Label33
        '
        Me.Label33.AutoSize = true
        Me.Label33.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label33.Location = New System.Drawing.Point(31, 247)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(31, 13)
        Me.Label33.TabIndex = 33
        Me.Label33.Text = "Guía"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label30)
        Me.GroupBox2.Controls.Add(Me.Label32)
        Me.GroupBox2.Controls.Add(Me.TPrecinto3)
        Me.GroupBox2.Controls.Add(Me.TPrecinto2)
        Me.GroupBox2.Controls.Add(Me.Label31)
        Me.GroupBox2.Controls.Add(Me.TPrecinto1)
        Me.GroupBox2.Location = New System.Drawing.Point(687, 14)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(116, 97)
        Me.GroupBox2.TabIndex = 32
        Me.GroupBox2.TabStop = false
        Me.GroupBox2.Text = "Precintos"
        '
        'Label30
        '
        Me.Label30.AutoSize = true
        Me.Label30.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label30.Location = New System.Drawing.Point(8, 23)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(13, 13)
        Me.Label30.TabIndex = 5
        Me.Label30.Text = "1"
        '
        'Label32
        '
        Me.Label32.AutoSize = true
        Me.Label32.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label32.Location = New System.Drawing.Point(8, 71)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(13, 13)
        Me.Label32.TabIndex = 10
        Me.Label32.Text = "3"
        '
        'TPrecinto3
        '
        Me.TPrecinto3.Location = New System.Drawing.Point(27, 68)
        Me.TPrecinto3.Name = "TPrecinto3"
        Me.TPrecinto3.Size = New System.Drawing.Size(82, 20)
        Me.TPrecinto3.TabIndex = 9
        '
        'TPrecinto2
        '
        Me.TPrecinto2.Location = New System.Drawing.Point(27, 44)
        Me.TPrecinto2.Name = "TPrecinto2"
        Me.TPrecinto2.Size = New System.Drawing.Size(82, 20)
        Me.TPrecinto2.TabIndex = 8
        '
        'Label31
        '
        Me.Label31.AutoSize = true
        Me.Label31.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label31.Location = New System.Drawing.Point(8, 47)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(13, 13)
        Me.Label31.TabIndex = 7
        Me.Label31.Text = "2"
        '
        'TPrecinto1
        '
        Me.TPrecinto1.Location = New System.Drawing.Point(27, 20)
        Me.TPrecinto1.Name = "TPrecinto1"
        Me.TPrecinto1.Size = New System.Drawing.Size(82, 20)
        Me.TPrecinto1.TabIndex = 6
        '
        'ChBajaAnteMortem
        '
        Me.ChBajaAnteMortem.AutoSize = true
        Me.ChBajaAnteMortem.Enabled = false
        Me.ChBajaAnteMortem.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChBajaAnteMortem.Location = New System.Drawing.Point(109, 438)
        Me.ChBajaAnteMortem.Name = "ChBajaAnteMortem"
        Me.ChBajaAnteMortem.Size = New System.Drawing.Size(108, 17)
        Me.ChBajaAnteMortem.TabIndex = 31
        Me.ChBajaAnteMortem.TabStop = false
        Me.ChBajaAnteMortem.Text = "Baja ante mortem"
        Me.ChBajaAnteMortem.UseVisualStyleBackColor = true
        '
        'LRazaNombre
        '
        Me.LRazaNombre.AutoSize = true
        Me.LRazaNombre.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LRazaNombre.Location = New System.Drawing.Point(156, 179)
        Me.LRazaNombre.Name = "LRazaNombre"
        Me.LRazaNombre.Size = New System.Drawing.Size(16, 13)
        Me.LRazaNombre.TabIndex = 30
        Me.LRazaNombre.Text = "..."
        '
        'LSexoNombre
        '
        Me.LSexoNombre.AutoSize = true
        Me.LSexoNombre.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LSexoNombre.Location = New System.Drawing.Point(156, 157)
        Me.LSexoNombre.Name = "LSexoNombre"
        Me.LSexoNombre.Size = New System.Drawing.Size(16, 13)
        Me.LSexoNombre.TabIndex = 29
        Me.LSexoNombre.Text = "..."
        '
        'CoEstado
        '
        Me.CoEstado.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoEstado.FormattingEnabled = true
        Me.CoEstado.Location = New System.Drawing.Point(78, 217)
        Me.CoEstado.Name = "CoEstado"
        Me.CoEstado.Size = New System.Drawing.Size(121, 21)
        Me.CoEstado.TabIndex = 20
        '
        'Label19
        '
        Me.Label19.AutoSize = true
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(31, 220)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(40, 13)
        Me.Label19.TabIndex = 27
        Me.Label19.Text = "Estado"
        '
        'GrSacrificio
        '
        Me.GrSacrificio.Controls.Add(Me.CoRito)
        Me.GrSacrificio.Controls.Add(Me.Label29)
        Me.GrSacrificio.Controls.Add(Me.LPesoNeto)
        Me.GrSacrificio.Controls.Add(Me.Label26)
        Me.GrSacrificio.Controls.Add(Me.LClasificacion)
        Me.GrSacrificio.Controls.Add(Me.Label25)
        Me.GrSacrificio.Controls.Add(Me.LOrdenMatanza)
        Me.GrSacrificio.Controls.Add(Me.Label21)
        Me.GrSacrificio.Controls.Add(Me.LFechaMatanza)
        Me.GrSacrificio.Controls.Add(Me.Label2)
        Me.GrSacrificio.Location = New System.Drawing.Point(17, 303)
        Me.GrSacrificio.Name = "GrSacrificio"
        Me.GrSacrificio.Size = New System.Drawing.Size(200, 130)
        Me.GrSacrificio.TabIndex = 26
        Me.GrSacrificio.TabStop = false
        Me.GrSacrificio.Text = "Sacrificio"
        '
        'CoRito
        '
        Me.CoRito.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoRito.FormattingEnabled = true
        Me.CoRito.Location = New System.Drawing.Point(79, 103)
        Me.CoRito.Name = "CoRito"
        Me.CoRito.Size = New System.Drawing.Size(103, 21)
        Me.CoRito.TabIndex = 28
        '
        'Label29
        '
        Me.Label29.AutoSize = true
        Me.Label29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label29.Location = New System.Drawing.Point(10, 106)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(26, 13)
        Me.Label29.TabIndex = 29
        Me.Label29.Text = "Rito"
        '
        'LPesoNeto
        '
        Me.LPesoNeto.AutoSize = true
        Me.LPesoNeto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.LPesoNeto.Location = New System.Drawing.Point(102, 81)
        Me.LPesoNeto.Name = "LPesoNeto"
        Me.LPesoNeto.Size = New System.Drawing.Size(19, 13)
        Me.LPesoNeto.TabIndex = 7
        Me.LPesoNeto.Text = "..."
        '
        'Label26
        '
        Me.Label26.AutoSize = true
        Me.Label26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label26.Location = New System.Drawing.Point(8, 81)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(55, 13)
        Me.Label26.TabIndex = 6
        Me.Label26.Text = "Peso neto"
        '
        'LClasificacion
        '
        Me.LClasificacion.AutoSize = true
        Me.LClasificacion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.LClasificacion.Location = New System.Drawing.Point(102, 61)
        Me.LClasificacion.Name = "LClasificacion"
        Me.LClasificacion.Size = New System.Drawing.Size(19, 13)
        Me.LClasificacion.TabIndex = 5
        Me.LClasificacion.Text = "..."
        '
        'Label25
        '
        Me.Label25.AutoSize = true
        Me.Label25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label25.Location = New System.Drawing.Point(8, 61)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(66, 13)
        Me.Label25.TabIndex = 4
        Me.Label25.Text = "Clasificación"
        '
        'LOrdenMatanza
        '
        Me.LOrdenMatanza.AutoSize = true
        Me.LOrdenMatanza.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.LOrdenMatanza.Location = New System.Drawing.Point(102, 41)
        Me.LOrdenMatanza.Name = "LOrdenMatanza"
        Me.LOrdenMatanza.Size = New System.Drawing.Size(19, 13)
        Me.LOrdenMatanza.TabIndex = 3
        Me.LOrdenMatanza.Text = "..."
        '
        'Label21
        '
        Me.Label21.AutoSize = true
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Location = New System.Drawing.Point(8, 41)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(62, 13)
        Me.Label21.TabIndex = 2
        Me.Label21.Text = "Nº matanza"
        '
        'LFechaMatanza
        '
        Me.LFechaMatanza.AutoSize = true
        Me.LFechaMatanza.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.LFechaMatanza.Location = New System.Drawing.Point(102, 21)
        Me.LFechaMatanza.Name = "LFechaMatanza"
        Me.LFechaMatanza.Size = New System.Drawing.Size(19, 13)
        Me.LFechaMatanza.TabIndex = 1
        Me.LFechaMatanza.Text = "..."
        '
        'Label2
        '
        Me.Label2.AutoSize = true
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(8, 21)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Fecha matanza"
        '
        'LExplotacion
        '
        Me.LExplotacion.Image = My.Resources.Imagenes.codigo_barras
        Me.LExplotacion.Location = New System.Drawing.Point(35, 41)
        Me.LExplotacion.Name = "LExplotacion"
        Me.LExplotacion.Size = New System.Drawing.Size(32, 13)
        Me.LExplotacion.TabIndex = 0
        '
        'GrCrianza
        '
        Me.GrCrianza.Controls.Add(Me.LPais)
        Me.GrCrianza.Controls.Add(Me.LProvincia)
        Me.GrCrianza.Controls.Add(Me.LPaisCri)
        Me.GrCrianza.Controls.Add(Me.TNumeroPelo)
        Me.GrCrianza.Controls.Add(Me.TMarcaPelo)
        Me.GrCrianza.Controls.Add(Me.Label24)
        Me.GrCrianza.Controls.Add(Me.LCodTerceroUltimaExpl)
        Me.GrCrianza.Controls.Add(Me.TCodTerceroUltimaExpl)
        Me.GrCrianza.Controls.Add(Me.Label22)
        Me.GrCrianza.Controls.Add(Me.BCodTerceroUltimaExpl)
        Me.GrCrianza.Controls.Add(Me.ChMantenerUltimaExplotacion)
        Me.GrCrianza.Controls.Add(Me.TUltimaExplotacion)
        Me.GrCrianza.Controls.Add(Me.Label23)
        Me.GrCrianza.Controls.Add(Me.TPaisCri)
        Me.GrCrianza.Controls.Add(Me.Label11)
        Me.GrCrianza.Controls.Add(Me.BPaisCri)
        Me.GrCrianza.Location = New System.Drawing.Point(229, 303)
        Me.GrCrianza.Name = "GrCrianza"
        Me.GrCrianza.Size = New System.Drawing.Size(312, 136)
        Me.GrCrianza.TabIndex = 26
        Me.GrCrianza.TabStop = false
        Me.GrCrianza.Text = "Crianza"
        '
        'LPais
        '
        Me.LPais.AutoSize = true
        Me.LPais.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LPais.Location = New System.Drawing.Point(263, 87)
        Me.LPais.Name = "LPais"
        Me.LPais.Size = New System.Drawing.Size(19, 13)
        Me.LPais.TabIndex = 19
        Me.LPais.Text = "...."
        '
        'LProvincia
        '
        Me.LProvincia.AutoSize = true
        Me.LProvincia.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LProvincia.Location = New System.Drawing.Point(263, 74)
        Me.LProvincia.Name = "LProvincia"
        Me.LProvincia.Size = New System.Drawing.Size(19, 13)
        Me.LProvincia.TabIndex = 18
        Me.LProvincia.Text = "...."
        '
        'LPaisCri
        '
        Me.LPaisCri.AutoSize = true
        Me.LPaisCri.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LPaisCri.Location = New System.Drawing.Point(219, 24)
        Me.LPaisCri.Name = "LPaisCri"
        Me.LPaisCri.Size = New System.Drawing.Size(16, 13)
        Me.LPaisCri.TabIndex = 17
        Me.LPaisCri.Text = "..."
        '
        'TNumeroPelo
        '
        Me.TNumeroPelo.Location = New System.Drawing.Point(191, 110)
        Me.TNumeroPelo.Name = "TNumeroPelo"
        Me.TNumeroPelo.Size = New System.Drawing.Size(66, 20)
        Me.TNumeroPelo.TabIndex = 12
        '
        'TMarcaPelo
        '
        Me.TMarcaPelo.Location = New System.Drawing.Point(136, 110)
        Me.TMarcaPelo.Name = "TMarcaPelo"
        Me.TMarcaPelo.Size = New System.Drawing.Size(54, 20)
        Me.TMarcaPelo.TabIndex = 11
        '
        'Label24
        '
        Me.Label24.AutoSize = true
        Me.Label24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label24.Location = New System.Drawing.Point(13, 113)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(117, 13)
        Me.Label24.TabIndex = 10
        Me.Label24.Text = "Marca/Número de pelo"
        '
        'LCodTerceroUltimaExpl
        '
        Me.LCodTerceroUltimaExpl.AutoSize = true
        Me.LCodTerceroUltimaExpl.ForeColor = System.Drawing.SystemColors.Desktop
        Me.LCodTerceroUltimaExpl.Location = New System.Drawing.Point(39, 86)
        Me.LCodTerceroUltimaExpl.Name = "LCodTerceroUltimaExpl"
        Me.LCodTerceroUltimaExpl.Size = New System.Drawing.Size(98, 13)
        Me.LCodTerceroUltimaExpl.TabIndex = 9
        Me.LCodTerceroUltimaExpl.Text = "(Nombre ganadero)"
        '
        'TCodTerceroUltimaExpl
        '
        Me.TCodTerceroUltimaExpl.Location = New System.Drawing.Point(136, 62)
        Me.TCodTerceroUltimaExpl.Name = "TCodTerceroUltimaExpl"
        Me.TCodTerceroUltimaExpl.Size = New System.Drawing.Size(87, 20)
        Me.TCodTerceroUltimaExpl.TabIndex = 7
        '
        'Label22
        '
        Me.Label22.AutoSize = true
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label22.Location = New System.Drawing.Point(39, 65)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(91, 13)
        Me.Label22.TabIndex = 6
        Me.Label22.Text = "Ganadero crianza"
        '
        'BCodTerceroUltimaExpl
        '
        Me.BCodTerceroUltimaExpl.BackColor = System.Drawing.SystemColors.Control
        Me.BCodTerceroUltimaExpl.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCodTerceroUltimaExpl.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCodTerceroUltimaExpl.Location = New System.Drawing.Point(224, 62)
        Me.BCodTerceroUltimaExpl.Name = "BCodTerceroUltimaExpl"
        Me.BCodTerceroUltimaExpl.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCodTerceroUltimaExpl.Size = New System.Drawing.Size(33, 21)
        Me.BCodTerceroUltimaExpl.TabIndex = 8
        Me.BCodTerceroUltimaExpl.TabStop = false
        Me.BCodTerceroUltimaExpl.Text = "..."
        Me.BCodTerceroUltimaExpl.UseVisualStyleBackColor = false
        '
        'ChMantenerUltimaExplotacion
        '
        Me.ChMantenerUltimaExplotacion.AutoSize = true
        Me.ChMantenerUltimaExplotacion.Location = New System.Drawing.Point(259, 44)
        Me.ChMantenerUltimaExplotacion.Name = "ChMantenerUltimaExplotacion"
        Me.ChMantenerUltimaExplotacion.Size = New System.Drawing.Size(15, 14)
        Me.ChMantenerUltimaExplotacion.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.ChMantenerUltimaExplotacion, "Mantener el dato para otros registros")
        Me.ChMantenerUltimaExplotacion.UseVisualStyleBackColor = true
        '
        'TUltimaExplotacion
        '
        Me.TUltimaExplotacion.Location = New System.Drawing.Point(136, 41)
        Me.TUltimaExplotacion.Name = "TUltimaExplotacion"
        Me.TUltimaExplotacion.Size = New System.Drawing.Size(121, 20)
        Me.TUltimaExplotacion.TabIndex = 4
        '
        'Label23
        '
        Me.Label23.AutoSize = true
        Me.Label23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label23.Location = New System.Drawing.Point(31, 45)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(99, 13)
        Me.Label23.TabIndex = 3
        Me.Label23.Text = "Explotación crianza"
        '
        'TPaisCri
        '
        Me.TPaisCri.Location = New System.Drawing.Point(136, 20)
        Me.TPaisCri.Name = "TPaisCri"
        Me.TPaisCri.Size = New System.Drawing.Size(48, 20)
        Me.TPaisCri.TabIndex = 1
        '
        'Label11
        '
        Me.Label11.AutoSize = true
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(78, 24)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(52, 13)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "Criado en"
        '
        'BPaisCri
        '
        Me.BPaisCri.BackColor = System.Drawing.SystemColors.Control
        Me.BPaisCri.Cursor = System.Windows.Forms.Cursors.Default
        Me.BPaisCri.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BPaisCri.Location = New System.Drawing.Point(184, 20)
        Me.BPaisCri.Name = "BPaisCri"
        Me.BPaisCri.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BPaisCri.Size = New System.Drawing.Size(33, 21)
        Me.BPaisCri.TabIndex = 2
        Me.BPaisCri.TabStop = false
        Me.BPaisCri.Text = "..."
        Me.BPaisCri.UseVisualStyleBackColor = false
        '
        'GrNacimiento
        '
        Me.GrNacimiento.Controls.Add(Me.LClasifEdadNombre)
        Me.GrNacimiento.Controls.Add(Me.CoClasifEdad)
        Me.GrNacimiento.Controls.Add(Me.Label27)
        Me.GrNacimiento.Controls.Add(Me.LPaisOri)
        Me.GrNacimiento.Controls.Add(Me.LCodTerceroNacimiento)
        Me.GrNacimiento.Controls.Add(Me.TCodTerceroNacimiento)
        Me.GrNacimiento.Controls.Add(Me.Label20)
        Me.GrNacimiento.Controls.Add(Me.BCodTerceroNacimiento)
        Me.GrNacimiento.Controls.Add(Me.TPaisOri)
        Me.GrNacimiento.Controls.Add(Me.Label9)
        Me.GrNacimiento.Controls.Add(Me.BPaisOri)
        Me.GrNacimiento.Controls.Add(Me.TFechaNacimiento)
        Me.GrNacimiento.Controls.Add(Me.Label5)
        Me.GrNacimiento.Controls.Add(Me.BFechaNacimiento)
        Me.GrNacimiento.Controls.Add(Me.ChMantenerExplotacion)
        Me.GrNacimiento.Controls.Add(Me.TCrotalMadre)
        Me.GrNacimiento.Controls.Add(Me.Label8)
        Me.GrNacimiento.Controls.Add(Me.TExplotacionNacimiento)
        Me.GrNacimiento.Controls.Add(Me.Label10)
        Me.GrNacimiento.Controls.Add(Me.LMeses)
        Me.GrNacimiento.Controls.Add(Me.LDias)
        Me.GrNacimiento.Location = New System.Drawing.Point(229, 102)
        Me.GrNacimiento.Name = "GrNacimiento"
        Me.GrNacimiento.Size = New System.Drawing.Size(312, 176)
        Me.GrNacimiento.TabIndex = 21
        Me.GrNacimiento.TabStop = false
        Me.GrNacimiento.Text = "Nacimiento"
        '
        'LClasifEdadNombre
        '
        Me.LClasifEdadNombre.AutoSize = true
        Me.LClasifEdadNombre.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LClasifEdadNombre.Location = New System.Drawing.Point(228, 153)
        Me.LClasifEdadNombre.Name = "LClasifEdadNombre"
        Me.LClasifEdadNombre.Size = New System.Drawing.Size(13, 13)
        Me.LClasifEdadNombre.TabIndex = 23
        Me.LClasifEdadNombre.Text = ".."
        '
        'CoClasifEdad
        '
        Me.CoClasifEdad.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoClasifEdad.Enabled = false
        Me.CoClasifEdad.FormattingEnabled = true
        Me.CoClasifEdad.Location = New System.Drawing.Point(136, 150)
        Me.CoClasifEdad.Name = "CoClasifEdad"
        Me.CoClasifEdad.Size = New System.Drawing.Size(86, 21)
        Me.CoClasifEdad.TabIndex = 21
        '
        'Label27
        '
        Me.Label27.AutoSize = true
        Me.Label27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label27.Location = New System.Drawing.Point(9, 153)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(126, 13)
        Me.Label27.TabIndex = 17
        Me.Label27.Text = "Clasificación edad y sexo"
        '
        'LPaisOri
        '
        Me.LPaisOri.AutoSize = true
        Me.LPaisOri.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LPaisOri.Location = New System.Drawing.Point(219, 23)
        Me.LPaisOri.Name = "LPaisOri"
        Me.LPaisOri.Size = New System.Drawing.Size(16, 13)
        Me.LPaisOri.TabIndex = 16
        Me.LPaisOri.Text = "..."
        '
        'LCodTerceroNacimiento
        '
        Me.LCodTerceroNacimiento.AutoSize = true
        Me.LCodTerceroNacimiento.ForeColor = System.Drawing.SystemColors.Desktop
        Me.LCodTerceroNacimiento.Location = New System.Drawing.Point(38, 127)
        Me.LCodTerceroNacimiento.Name = "LCodTerceroNacimiento"
        Me.LCodTerceroNacimiento.Size = New System.Drawing.Size(98, 13)
        Me.LCodTerceroNacimiento.TabIndex = 15
        Me.LCodTerceroNacimiento.Text = "(Nombre ganadero)"
        '
        'TCodTerceroNacimiento
        '
        Me.TCodTerceroNacimiento.Location = New System.Drawing.Point(135, 103)
        Me.TCodTerceroNacimiento.Name = "TCodTerceroNacimiento"
        Me.TCodTerceroNacimiento.Size = New System.Drawing.Size(87, 20)
        Me.TCodTerceroNacimiento.TabIndex = 13
        '
        'Label20
        '
        Me.Label20.AutoSize = true
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(21, 106)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(108, 13)
        Me.Label20.TabIndex = 12
        Me.Label20.Text = "Ganadero nacimiento"
        '
        'BCodTerceroNacimiento
        '
        Me.BCodTerceroNacimiento.BackColor = System.Drawing.SystemColors.Control
        Me.BCodTerceroNacimiento.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCodTerceroNacimiento.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCodTerceroNacimiento.Location = New System.Drawing.Point(223, 103)
        Me.BCodTerceroNacimiento.Name = "BCodTerceroNacimiento"
        Me.BCodTerceroNacimiento.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCodTerceroNacimiento.Size = New System.Drawing.Size(33, 21)
        Me.BCodTerceroNacimiento.TabIndex = 14
        Me.BCodTerceroNacimiento.TabStop = false
        Me.BCodTerceroNacimiento.Text = "..."
        Me.BCodTerceroNacimiento.UseVisualStyleBackColor = false
        '
        'TPaisOri
        '
        Me.TPaisOri.Location = New System.Drawing.Point(135, 19)
        Me.TPaisOri.Name = "TPaisOri"
        Me.TPaisOri.Size = New System.Drawing.Size(49, 20)
        Me.TPaisOri.TabIndex = 1
        '
        'Label9
        '
        Me.Label9.AutoSize = true
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(73, 23)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(56, 13)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "Nacido en"
        '
        'BPaisOri
        '
        Me.BPaisOri.BackColor = System.Drawing.SystemColors.Control
        Me.BPaisOri.Cursor = System.Windows.Forms.Cursors.Default
        Me.BPaisOri.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BPaisOri.Location = New System.Drawing.Point(184, 19)
        Me.BPaisOri.Name = "BPaisOri"
        Me.BPaisOri.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BPaisOri.Size = New System.Drawing.Size(33, 21)
        Me.BPaisOri.TabIndex = 2
        Me.BPaisOri.TabStop = false
        Me.BPaisOri.Text = "..."
        Me.BPaisOri.UseVisualStyleBackColor = false
        '
        'TFechaNacimiento
        '
        Me.TFechaNacimiento.Location = New System.Drawing.Point(135, 40)
        Me.TFechaNacimiento.Name = "TFechaNacimiento"
        Me.TFechaNacimiento.Size = New System.Drawing.Size(82, 20)
        Me.TFechaNacimiento.TabIndex = 4
        '
        'Label5
        '
        Me.Label5.AutoSize = true
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(38, 43)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(91, 13)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "Fecha nacimiento"
        '
        'BFechaNacimiento
        '
        Me.BFechaNacimiento.BackColor = System.Drawing.SystemColors.Control
        Me.BFechaNacimiento.Cursor = System.Windows.Forms.Cursors.Default
        Me.BFechaNacimiento.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFechaNacimiento.Location = New System.Drawing.Point(217, 40)
        Me.BFechaNacimiento.Name = "BFechaNacimiento"
        Me.BFechaNacimiento.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BFechaNacimiento.Size = New System.Drawing.Size(33, 21)
        Me.BFechaNacimiento.TabIndex = 5
        Me.BFechaNacimiento.TabStop = false
        Me.BFechaNacimiento.Text = "..."
        Me.BFechaNacimiento.UseVisualStyleBackColor = false
        '
        'ChMantenerExplotacion
        '
        Me.ChMantenerExplotacion.AutoSize = true
        Me.ChMantenerExplotacion.Location = New System.Drawing.Point(258, 85)
        Me.ChMantenerExplotacion.Name = "ChMantenerExplotacion"
        Me.ChMantenerExplotacion.Size = New System.Drawing.Size(15, 14)
        Me.ChMantenerExplotacion.TabIndex = 11
        Me.ToolTip1.SetToolTip(Me.ChMantenerExplotacion, "Mantener el dato para otros registros")
        Me.ChMantenerExplotacion.UseVisualStyleBackColor = true
        '
        'TCrotalMadre
        '
        Me.TCrotalMadre.Location = New System.Drawing.Point(135, 61)
        Me.TCrotalMadre.Name = "TCrotalMadre"
        Me.TCrotalMadre.Size = New System.Drawing.Size(121, 20)
        Me.TCrotalMadre.TabIndex = 8
        '
        'Label8
        '
        Me.Label8.AutoSize = true
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(63, 64)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(66, 13)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "Crotal madre"
        '
        'TExplotacionNacimiento
        '
        Me.TExplotacionNacimiento.Location = New System.Drawing.Point(135, 82)
        Me.TExplotacionNacimiento.Name = "TExplotacionNacimiento"
        Me.TExplotacionNacimiento.Size = New System.Drawing.Size(121, 20)
        Me.TExplotacionNacimiento.TabIndex = 10
        '
        'Label10
        '
        Me.Label10.AutoSize = true
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(13, 86)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(116, 13)
        Me.Label10.TabIndex = 9
        Me.Label10.Text = "Explotación nacimiento"
        '
        'LMeses
        '
        Me.LMeses.AutoSize = true
        Me.LMeses.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LMeses.Location = New System.Drawing.Point(254, 35)
        Me.LMeses.Name = "LMeses"
        Me.LMeses.Size = New System.Drawing.Size(37, 13)
        Me.LMeses.TabIndex = 6
        Me.LMeses.Text = "meses"
        '
        'LDias
        '
        Me.LDias.AutoSize = true
        Me.LDias.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LDias.Location = New System.Drawing.Point(254, 49)
        Me.LDias.Name = "LDias"
        Me.LDias.Size = New System.Drawing.Size(28, 13)
        Me.LDias.TabIndex = 22
        Me.LDias.Text = "días"
        '
        'GrDocumentos
        '
        Me.GrDocumentos.Controls.Add(Me.Ch10)
        Me.GrDocumentos.Controls.Add(Me.Ch9)
        Me.GrDocumentos.Controls.Add(Me.Ch8)
        Me.GrDocumentos.Controls.Add(Me.Ch7)
        Me.GrDocumentos.Controls.Add(Me.Ch6)
        Me.GrDocumentos.Controls.Add(Me.Ch5)
        Me.GrDocumentos.Controls.Add(Me.Ch4)
        Me.GrDocumentos.Controls.Add(Me.Ch3)
        Me.GrDocumentos.Controls.Add(Me.Ch2)
        Me.GrDocumentos.Controls.Add(Me.Ch1)
        Me.GrDocumentos.Controls.Add(Me.Label28)
        Me.GrDocumentos.Controls.Add(Me.CoEstadoVet)
        Me.GrDocumentos.Controls.Add(Me.ChAutorizacion)
        Me.GrDocumentos.Controls.Add(Me.ChConduce)
        Me.GrDocumentos.Controls.Add(Me.ChGuia)
        Me.GrDocumentos.Controls.Add(Me.ChDeclaracion)
        Me.GrDocumentos.Controls.Add(Me.ChHojaSaneamiento)
        Me.GrDocumentos.Controls.Add(Me.ChDib)
        Me.GrDocumentos.Location = New System.Drawing.Point(547, 14)
        Me.GrDocumentos.Name = "GrDocumentos"
        Me.GrDocumentos.Size = New System.Drawing.Size(134, 363)
        Me.GrDocumentos.TabIndex = 7
        Me.GrDocumentos.TabStop = false
        Me.GrDocumentos.Text = "Documentos"
        '
        'Ch10
        '
        Me.Ch10.AutoSize = true
        Me.Ch10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Ch10.Location = new System.Drawing.Point(17, 341)
        Me.Ch10.Name = "Ch10"
        Me.Ch10.Size = new System.Drawing.Size(63, 17)
        Me.Ch10.TabIndex = 17
        Me.Ch10.TabStop = false
        Me.Ch10.Text = "Check1"
        Me.Ch10.UseVisualStyleBackColor = true
        '
        'Ch9
        '
        Me.Ch9.AutoSize = true
        Me.Ch9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Ch9.Location = new System.Drawing.Point(17, 323)
        Me.Ch9.Name = "Ch9"
        Me.Ch9.Size = new System.Drawing.Size(63, 17)
        Me.Ch9.TabIndex = 16
        Me.Ch9.TabStop = false
        Me.Ch9.Text = "Check1"
        Me.Ch9.UseVisualStyleBackColor = true
        '
        'Ch8
        '
        Me.Ch8.AutoSize = true
        Me.Ch8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Ch8.Location = new System.Drawing.Point(17, 305)
        Me.Ch8.Name = "Ch8"
        Me.Ch8.Size = new System.Drawing.Size(63, 17)
        Me.Ch8.TabIndex = 15
        Me.Ch8.TabStop = false
        Me.Ch8.Text = "Check1"
        Me.Ch8.UseVisualStyleBackColor = true
        '
        'Ch7
        '
        Me.Ch7.AutoSize = true
        Me.Ch7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Ch7.Location = new System.Drawing.Point(17, 287)
        Me.Ch7.Name = "Ch7"
        Me.Ch7.Size = new System.Drawing.Size(63, 17)
        Me.Ch7.TabIndex = 14
        Me.Ch7.TabStop = false
        Me.Ch7.Text = "Check1"
        Me.Ch7.UseVisualStyleBackColor = true
        '
        'Ch6
        '
        Me.Ch6.AutoSize = true
        Me.Ch6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Ch6.Location = new System.Drawing.Point(17, 269)
        Me.Ch6.Name = "Ch6"
        Me.Ch6.Size = new System.Drawing.Size(63, 17)
        Me.Ch6.TabIndex = 13
        Me.Ch6.TabStop = false
        Me.Ch6.Text = "Check1"
        Me.Ch6.UseVisualStyleBackColor = true
        '
        'Ch5
        '
        Me.Ch5.AutoSize = true
        Me.Ch5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Ch5.Location = new System.Drawing.Point(17, 252)
        Me.Ch5.Name = "Ch5"
        Me.Ch5.Size = new System.Drawing.Size(63, 17)
        Me.Ch5.TabIndex = 12
        Me.Ch5.TabStop = false
        Me.Ch5.Text = "Check1"
        Me.Ch5.UseVisualStyleBackColor = true
        '
        'Ch4
        '
        Me.Ch4.AutoSize = true
        Me.Ch4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Ch4.Location = new System.Drawing.Point(17, 235)
        Me.Ch4.Name = "Ch4"
        Me.Ch4.Size = new System.Drawing.Size(63, 17)
        Me.Ch4.TabIndex = 11
        Me.Ch4.TabStop = false
        Me.Ch4.Text = "Check1"
        Me.Ch4.UseVisualStyleBackColor = true
        '
        'Ch3
        '
        Me.Ch3.AutoSize = true
        Me.Ch3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Ch3.Location = new System.Drawing.Point(17, 218)
        Me.Ch3.Name = "Ch3"
        Me.Ch3.Size = new System.Drawing.Size(63, 17)
        Me.Ch3.TabIndex = 10
        Me.Ch3.TabStop = false
        Me.Ch3.Text = "Check1"
        Me.Ch3.UseVisualStyleBackColor = true
        '
        'Ch2
        '
        Me.Ch2.AutoSize = true
        Me.Ch2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Ch2.Location = new System.Drawing.Point(17, 201)
        Me.Ch2.Name = "Ch2"
        Me.Ch2.Size = new System.Drawing.Size(63, 17)
        Me.Ch2.TabIndex = 9
        Me.Ch2.TabStop = false
        Me.Ch2.Text = "Check1"
        Me.Ch2.UseVisualStyleBackColor = true
        '
        'Ch1
        '
        Me.Ch1.AutoSize = true
        Me.Ch1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Ch1.Location = new System.Drawing.Point(17, 184)
        Me.Ch1.Name = "Ch1"
        Me.Ch1.Size = new System.Drawing.Size(63, 17)
        Me.Ch1.TabIndex = 8
        Me.Ch1.TabStop = false
        Me.Ch1.Text = "Check1"
        Me.Ch1.UseVisualStyleBackColor = true
        '
        'Label28
        '
        Me.Label28.AutoSize = true
        Me.Label28.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label28.Location = New System.Drawing.Point(6, 143)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(111, 13)
        Me.Label28.TabIndex = 7
        Me.Label28.Text = "Inspección veterinaria"
        '
        'CoEstadoVet
        '
        Me.CoEstadoVet.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoEstadoVet.FormattingEnabled = true
        Me.CoEstadoVet.Location = New System.Drawing.Point(6, 159)
        Me.CoEstadoVet.Name = "CoEstadoVet"
        Me.CoEstadoVet.Size = New System.Drawing.Size(122, 21)
        Me.CoEstadoVet.TabIndex = 6
        Me.CoEstadoVet.TabStop = false
        '
        'ChAutorizacion
        '
        Me.ChAutorizacion.AutoSize = true
        Me.ChAutorizacion.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChAutorizacion.Location = New System.Drawing.Point(17, 115)
        Me.ChAutorizacion.Name = "ChAutorizacion"
        Me.ChAutorizacion.Size = New System.Drawing.Size(84, 17)
        Me.ChAutorizacion.TabIndex = 5
        Me.ChAutorizacion.TabStop = false
        Me.ChAutorizacion.Text = "Autorización"
        Me.ChAutorizacion.UseVisualStyleBackColor = true
        '
        'ChConduce
        '
        Me.ChConduce.AutoSize = true
        Me.ChConduce.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChConduce.Location = new System.Drawing.Point(17, 97)
        Me.ChConduce.Name = "ChConduce"
        Me.ChConduce.Size = new System.Drawing.Size(69, 17)
        Me.ChConduce.TabIndex = 4
        Me.ChConduce.TabStop = false
        Me.ChConduce.Text = "Conduce"
        Me.ChConduce.UseVisualStyleBackColor = true
        '
        'ChGuia
        '
        Me.ChGuia.AutoSize = true
        Me.ChGuia.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChGuia.Location = new System.Drawing.Point(17, 78)
        Me.ChGuia.Name = "ChGuia"
        Me.ChGuia.Size = new System.Drawing.Size(50, 17)
        Me.ChGuia.TabIndex = 3
        Me.ChGuia.TabStop = false
        Me.ChGuia.Text = "Guía"
        Me.ChGuia.UseVisualStyleBackColor = true
        '
        'ChDeclaracion
        '
        Me.ChDeclaracion.AutoSize = true
        Me.ChDeclaracion.Checked = true
        Me.ChDeclaracion.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChDeclaracion.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChDeclaracion.Location = new System.Drawing.Point(17, 60)
        Me.ChDeclaracion.Name = "ChDeclaracion"
        Me.ChDeclaracion.Size = new System.Drawing.Size(83, 17)
        Me.ChDeclaracion.TabIndex = 2
        Me.ChDeclaracion.TabStop = false
        Me.ChDeclaracion.Text = "Declaración"
        Me.ChDeclaracion.UseVisualStyleBackColor = true
        '
        'ChHojaSaneamiento
        '
        Me.ChHojaSaneamiento.AutoSize = true
        Me.ChHojaSaneamiento.Checked = true
        Me.ChHojaSaneamiento.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChHojaSaneamiento.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChHojaSaneamiento.Location = New System.Drawing.Point(17, 41)
        Me.ChHojaSaneamiento.Name = "ChHojaSaneamiento"
        Me.ChHojaSaneamiento.Size = New System.Drawing.Size(111, 17)
        Me.ChHojaSaneamiento.TabIndex = 1
        Me.ChHojaSaneamiento.TabStop = false
        Me.ChHojaSaneamiento.Text = "Hoja saneamiento"
        Me.ChHojaSaneamiento.UseVisualStyleBackColor = true
        '
        'ChDib
        '
        Me.ChDib.AutoSize = true
        Me.ChDib.Checked = true
        Me.ChDib.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChDib.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChDib.Location = New System.Drawing.Point(17, 23)
        Me.ChDib.Name = "ChDib"
        Me.ChDib.Size = New System.Drawing.Size(42, 17)
        Me.ChDib.TabIndex = 0
        Me.ChDib.TabStop = false
        Me.ChDib.Text = "Dib"
        Me.ChDib.UseVisualStyleBackColor = true
        '
        'LMayor1
        '
        Me.LMayor1.AutoSize = true
        Me.LMayor1.BackColor = System.Drawing.Color.Red
        Me.LMayor1.Font = New System.Drawing.Font("Microsoft Sans Serif", 15!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.LMayor1.ForeColor = System.Drawing.Color.White
        Me.LMayor1.Location = New System.Drawing.Point(557, 383)
        Me.LMayor1.Name = "LMayor1"
        Me.LMayor1.Size = New System.Drawing.Size(118, 25)
        Me.LMayor1.TabIndex = 0
        Me.LMayor1.Text = ">48 meses"
        Me.LMayor1.Visible = false
        '
        'LMayor
        '
        Me.LMayor.AutoSize = true
        Me.LMayor.BackColor = System.Drawing.Color.Red
        Me.LMayor.Font = New System.Drawing.Font("Microsoft Sans Serif", 15!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.LMayor.ForeColor = System.Drawing.Color.White
        Me.LMayor.Location = New System.Drawing.Point(557, 415)
        Me.LMayor.Name = "LMayor"
        Me.LMayor.Size = New System.Drawing.Size(118, 25)
        Me.LMayor.TabIndex = 1
        Me.LMayor.Text = ">24 meses"
        Me.LMayor.Visible = false
        '
        'Label18
        '
        Me.Label18.AutoSize = true
        Me.Label18.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label18.Location = New System.Drawing.Point(108, 61)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(321, 13)
        Me.Label18.TabIndex = 2
        Me.Label18.Text = "(La segunda lectura confirma los datos sin necesidad de pulsar F3)"
        '
        'CoSeguro
        '
        Me.CoSeguro.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoSeguro.FormattingEnabled = true
        Me.CoSeguro.Location = New System.Drawing.Point(78, 195)
        Me.CoSeguro.Name = "CoSeguro"
        Me.CoSeguro.Size = New System.Drawing.Size(121, 21)
        Me.CoSeguro.TabIndex = 19
        '
        'Label17
        '
        Me.Label17.AutoSize = true
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(31, 198)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(41, 13)
        Me.Label17.TabIndex = 18
        Me.Label17.Text = "Seguro"
        '
        'LArticulo
        '
        Me.LArticulo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LArticulo.Location = New System.Drawing.Point(207, 281)
        Me.LArticulo.Name = "LArticulo"
        Me.LArticulo.Size = New System.Drawing.Size(334, 20)
        Me.LArticulo.TabIndex = 25
        '
        'BCodArticulo
        '
        Me.BCodArticulo.BackColor = System.Drawing.SystemColors.Control
        Me.BCodArticulo.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCodArticulo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCodArticulo.Location = New System.Drawing.Point(173, 281)
        Me.BCodArticulo.Name = "BCodArticulo"
        Me.BCodArticulo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCodArticulo.Size = New System.Drawing.Size(33, 21)
        Me.BCodArticulo.TabIndex = 24
        Me.BCodArticulo.TabStop = false
        Me.BCodArticulo.Text = "..."
        Me.BCodArticulo.UseVisualStyleBackColor = false
        '
        'TCodArticulo
        '
        Me.TCodArticulo.Location = New System.Drawing.Point(85, 281)
        Me.TCodArticulo.Name = "TCodArticulo"
        Me.TCodArticulo.Size = New System.Drawing.Size(87, 20)
        Me.TCodArticulo.TabIndex = 23
        '
        'Label16
        '
        Me.Label16.AutoSize = true
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(35, 285)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(44, 13)
        Me.Label16.TabIndex = 22
        Me.Label16.Text = "Artículo"
        '
        'TCrotal2
        '
        Me.TCrotal2.Location = New System.Drawing.Point(78, 132)
        Me.TCrotal2.Name = "TCrotal2"
        Me.TCrotal2.Size = New System.Drawing.Size(121, 20)
        Me.TCrotal2.TabIndex = 11
        '
        'Label13
        '
        Me.Label13.AutoSize = true
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(31, 135)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(40, 13)
        Me.Label13.TabIndex = 10
        Me.Label13.Text = "Crotal2"
        '
        'BRaza
        '
        Me.BRaza.BackColor = System.Drawing.SystemColors.Control
        Me.BRaza.Cursor = System.Windows.Forms.Cursors.Default
        Me.BRaza.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BRaza.Location = New System.Drawing.Point(124, 174)
        Me.BRaza.Name = "BRaza"
        Me.BRaza.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BRaza.Size = New System.Drawing.Size(33, 21)
        Me.BRaza.TabIndex = 17
        Me.BRaza.TabStop = false
        Me.BRaza.Text = "..."
        Me.BRaza.UseVisualStyleBackColor = false
        '
        'TRaza
        '
        Me.TRaza.Location = New System.Drawing.Point(78, 174)
        Me.TRaza.Name = "TRaza"
        Me.TRaza.Size = New System.Drawing.Size(45, 20)
        Me.TRaza.TabIndex = 16
        '
        'Label7
        '
        Me.Label7.AutoSize = true
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(40, 177)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(32, 13)
        Me.Label7.TabIndex = 15
        Me.Label7.Text = "Raza"
        '
        'BSexo
        '
        Me.BSexo.BackColor = System.Drawing.SystemColors.Control
        Me.BSexo.Cursor = System.Windows.Forms.Cursors.Default
        Me.BSexo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BSexo.Location = New System.Drawing.Point(124, 153)
        Me.BSexo.Name = "BSexo"
        Me.BSexo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BSexo.Size = New System.Drawing.Size(33, 21)
        Me.BSexo.TabIndex = 14
        Me.BSexo.TabStop = false
        Me.BSexo.Text = "..."
        Me.BSexo.UseVisualStyleBackColor = false
        '
        'TSexo
        '
        Me.TSexo.Location = New System.Drawing.Point(78, 153)
        Me.TSexo.Name = "TSexo"
        Me.TSexo.Size = New System.Drawing.Size(45, 20)
        Me.TSexo.TabIndex = 13
        '
        'Label6
        '
        Me.Label6.AutoSize = true
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(41, 156)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(31, 13)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "Sexo"
        '
        'TCrotal
        '
        Me.TCrotal.Location = New System.Drawing.Point(78, 111)
        Me.TCrotal.Name = "TCrotal"
        Me.TCrotal.Size = New System.Drawing.Size(121, 20)
        Me.TCrotal.TabIndex = 9
        '
        'Label4
        '
        Me.Label4.AutoSize = true
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(38, 114)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(34, 13)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Crotal"
        '
        'TCodigo
        '
        Me.TCodigo.BackColor = System.Drawing.Color.FromArgb(CType(CType(255,Byte),Integer), CType(CType(255,Byte),Integer), CType(CType(192,Byte),Integer))
        Me.TCodigo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.TCodigo.Location = New System.Drawing.Point(78, 37)
        Me.TCodigo.Name = "TCodigo"
        Me.TCodigo.Size = New System.Drawing.Size(431, 21)
        Me.TCodigo.TabIndex = 1
        '
        'TObsHigados
        '
        Me.TObsHigados.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.TObsHigados.Location = New System.Drawing.Point(14, 35)
        Me.TObsHigados.Multiline = true
        Me.TObsHigados.Name = "TObsHigados"
        Me.TObsHigados.Size = New System.Drawing.Size(806, 74)
        Me.TObsHigados.TabIndex = 37
        '
        'Label34
        '
        Me.Label34.AutoSize = true
        Me.Label34.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label34.Location = New System.Drawing.Point(26, 19)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(109, 13)
        Me.Label34.TabIndex = 36
        Me.Label34.Text = "Observación hígados"
        '
        'TObservacion
        '
        Me.TObservacion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom)  _
            Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.TObservacion.Location = New System.Drawing.Point(14, 154)
        Me.TObservacion.Multiline = true
        Me.TObservacion.Name = "TObservacion"
        Me.TObservacion.Size = New System.Drawing.Size(806, 379)
        Me.TObservacion.TabIndex = 25
        '
        'Label12
        '
        Me.Label12.AutoSize = true
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(26, 138)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(67, 13)
        Me.Label12.TabIndex = 24
        Me.Label12.Text = "Observación"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_Grabar, Me.TSB_Cerrar})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(868, 25)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'TSB_Grabar
        '
        Me.TSB_Grabar.Image = My.Resources.Imagenes.saveHS
        Me.TSB_Grabar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Grabar.Name = "TSB_Grabar"
        Me.TSB_Grabar.Size = New System.Drawing.Size(113, 22)
        Me.TSB_Grabar.Text = "(F3) &Grabar línea"
        '
        'TSB_Cerrar
        '
        Me.TSB_Cerrar.Image = My.Resources.Imagenes.Cerrar16
        Me.TSB_Cerrar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Cerrar.Name = "TSB_Cerrar"
        Me.TSB_Cerrar.Size = New System.Drawing.Size(59, 22)
        Me.TSB_Cerrar.Text = "&Cerrar"
        '
        'PanelTop
        '
        Me.PanelTop.Controls.Add(Me.BEditarRegistro)
        Me.PanelTop.Controls.Add(Me.GroupBox3)
        Me.PanelTop.Controls.Add(Me.LLinea)
        Me.PanelTop.Controls.Add(Me.Label3)
        Me.PanelTop.Controls.Add(Me.LPartida)
        Me.PanelTop.Controls.Add(Me.Label1)
        Me.PanelTop.Controls.Add(Me.ChCanalIntervenida)
        Me.PanelTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelTop.Location = New System.Drawing.Point(0, 25)
        Me.PanelTop.Name = "PanelTop"
        Me.PanelTop.Size = New System.Drawing.Size(868, 42)
        Me.PanelTop.TabIndex = 1
        '
        'BEditarRegistro
        '
        Me.BEditarRegistro.BackColor = System.Drawing.SystemColors.Control
        Me.BEditarRegistro.Cursor = System.Windows.Forms.Cursors.Default
        Me.BEditarRegistro.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BEditarRegistro.Image = My.Resources.Imagenes.openHS
        Me.BEditarRegistro.Location = New System.Drawing.Point(221, 11)
        Me.BEditarRegistro.Name = "BEditarRegistro"
        Me.BEditarRegistro.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BEditarRegistro.Size = New System.Drawing.Size(33, 21)
        Me.BEditarRegistro.TabIndex = 4
        Me.BEditarRegistro.TabStop = false
        Me.ToolTip1.SetToolTip(Me.BEditarRegistro, "Editar registro")
        Me.BEditarRegistro.UseVisualStyleBackColor = false
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.LCreadoPor)
        Me.GroupBox3.Controls.Add(Me.LFechaCreacion)
        Me.GroupBox3.Controls.Add(Me.Label14)
        Me.GroupBox3.Controls.Add(Me.Label15)
        Me.GroupBox3.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GroupBox3.Location = New System.Drawing.Point(351, 1)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(334, 37)
        Me.GroupBox3.TabIndex = 5
        Me.GroupBox3.TabStop = false
        '
        'LCreadoPor
        '
        Me.LCreadoPor.BackColor = System.Drawing.Color.Transparent
        Me.LCreadoPor.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LCreadoPor.Cursor = System.Windows.Forms.Cursors.Default
        Me.LCreadoPor.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LCreadoPor.Location = New System.Drawing.Point(249, 12)
        Me.LCreadoPor.Name = "LCreadoPor"
        Me.LCreadoPor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LCreadoPor.Size = New System.Drawing.Size(76, 20)
        Me.LCreadoPor.TabIndex = 3
        '
        'LFechaCreacion
        '
        Me.LFechaCreacion.BackColor = System.Drawing.Color.Transparent
        Me.LFechaCreacion.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LFechaCreacion.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFechaCreacion.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LFechaCreacion.Location = New System.Drawing.Point(91, 12)
        Me.LFechaCreacion.Name = "LFechaCreacion"
        Me.LFechaCreacion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFechaCreacion.Size = New System.Drawing.Size(87, 20)
        Me.LFechaCreacion.TabIndex = 1
        '
        'Label14
        '
        Me.Label14.AutoSize = true
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(184, 16)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(59, 13)
        Me.Label14.TabIndex = 2
        Me.Label14.Text = "Creado por"
        '
        'Label15
        '
        Me.Label15.AutoSize = true
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(6, 16)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(81, 13)
        Me.Label15.TabIndex = 0
        Me.Label15.Text = "Fecha creación"
        '
        'LLinea
        '
        Me.LLinea.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LLinea.Location = New System.Drawing.Point(172, 11)
        Me.LLinea.Name = "LLinea"
        Me.LLinea.Size = New System.Drawing.Size(47, 20)
        Me.LLinea.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = true
        Me.Label3.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label3.Location = New System.Drawing.Point(131, 15)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(38, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "LINEA"
        '
        'LPartida
        '
        Me.LPartida.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LPartida.Location = New System.Drawing.Point(58, 11)
        Me.LPartida.Name = "LPartida"
        Me.LPartida.Size = New System.Drawing.Size(67, 20)
        Me.LPartida.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = true
        Me.Label1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label1.Location = New System.Drawing.Point(3, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(54, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "PARTIDA"
        '
        'ChCanalIntervenida
        '
        Me.ChCanalIntervenida.Enabled = false
        Me.ChCanalIntervenida.Location = New System.Drawing.Point(720, 13)
        Me.ChCanalIntervenida.Name = "ChCanalIntervenida"
        Me.ChCanalIntervenida.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ChCanalIntervenida.Properties.Appearance.ForeColor = System.Drawing.Color.Red
        Me.ChCanalIntervenida.Properties.Appearance.Options.UseFont = true
        Me.ChCanalIntervenida.Properties.Appearance.Options.UseForeColor = true
        Me.ChCanalIntervenida.Properties.Caption = "Canal intervenida"
        Me.ChCanalIntervenida.Size = New System.Drawing.Size(136, 19)
        Me.ChCanalIntervenida.TabIndex = 2
        Me.ChCanalIntervenida.Visible = false
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom)  _
            Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabDatos)
        Me.TabControl1.Controls.Add(Me.TabPageDecomisos)
        Me.TabControl1.Controls.Add(Me.TabPageObservaciones)
        Me.TabControl1.Location = New System.Drawing.Point(12, 73)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(844, 520)
        Me.TabControl1.TabIndex = 2
        '
        'TabDatos
        '
        Me.TabDatos.Controls.Add(Me.GroupBox1)
        Me.TabDatos.Location = New System.Drawing.Point(4, 22)
        Me.TabDatos.Name = "TabDatos"
        Me.TabDatos.Padding = New System.Windows.Forms.Padding(3)
        Me.TabDatos.Size = New System.Drawing.Size(836, 494)
        Me.TabDatos.TabIndex = 0
        Me.TabDatos.Text = "Datos"
        Me.TabDatos.UseVisualStyleBackColor = true
        '
        'TabPageDecomisos
        '
        Me.TabPageDecomisos.Controls.Add(Me.LvInc)
        Me.TabPageDecomisos.Controls.Add(Me.TS1)
        Me.TabPageDecomisos.Controls.Add(Me.PanelDecTop)
        Me.TabPageDecomisos.Controls.Add(Me.PanelTopIntervencion)
        Me.TabPageDecomisos.Location = New System.Drawing.Point(4, 22)
        Me.TabPageDecomisos.Name = "TabPageDecomisos"
        Me.TabPageDecomisos.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageDecomisos.Size = New System.Drawing.Size(836, 494)
        Me.TabPageDecomisos.TabIndex = 1
        Me.TabPageDecomisos.Text = "Decomisos e incidencias"
        Me.TabPageDecomisos.UseVisualStyleBackColor = true
        '
        'LvInc
        '
        Me.LvInc.BackColor = System.Drawing.SystemColors.Window
        Me.LvInc.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LvInc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LvInc.FullRowSelect = true
        Me.LvInc.GridLines = true
        Me.LvInc.HideSelection = false
        Me.LvInc.Location = New System.Drawing.Point(3, 198)
        Me.LvInc.Name = "LvInc"
        Me.LvInc.Size = New System.Drawing.Size(830, 293)
        Me.LvInc.TabIndex = 58
        Me.LvInc.UseCompatibleStateImageBehavior = false
        Me.LvInc.View = System.Windows.Forms.View.Details
        '
        'TS1
        '
        Me.TS1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_IncLista, Me.TSB_IncCopiar, Me.ToolStripSeparator5, Me.TSB_IncNuevo, Me.TSB_IncEditar, Me.TSB_IncBorrar, Me.TSB_Decomisos})
        Me.TS1.Location = New System.Drawing.Point(3, 173)
        Me.TS1.Name = "TS1"
        Me.TS1.Size = New System.Drawing.Size(830, 25)
        Me.TS1.TabIndex = 53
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
        'TSB_Decomisos
        '
        Me.TSB_Decomisos.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSB_Decomisos.Image = CType(resources.GetObject("TSB_Decomisos.Image"),System.Drawing.Image)
        Me.TSB_Decomisos.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Decomisos.Name = "TSB_Decomisos"
        Me.TSB_Decomisos.Size = New System.Drawing.Size(69, 22)
        Me.TSB_Decomisos.Text = "Decomisos"
        Me.TSB_Decomisos.Visible = false
        '
        'PanelDecTop
        '
        Me.PanelDecTop.Controls.Add(Me.ChPiel)
        Me.PanelDecTop.Controls.Add(Me.ChCabeza)
        Me.PanelDecTop.Controls.Add(Me.ChDigestivo)
        Me.PanelDecTop.Controls.Add(Me.ChCorazon)
        Me.PanelDecTop.Controls.Add(Me.ChRinon)
        Me.PanelDecTop.Controls.Add(Me.ChPulmon)
        Me.PanelDecTop.Controls.Add(Me.ChHigado)
        Me.PanelDecTop.Controls.Add(Me.LabelControl1)
        Me.PanelDecTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelDecTop.Location = New System.Drawing.Point(3, 103)
        Me.PanelDecTop.Name = "PanelDecTop"
        Me.PanelDecTop.Size = New System.Drawing.Size(830, 70)
        Me.PanelDecTop.TabIndex = 59
        '
        'ChPiel
        '
        Me.ChPiel.Location = New System.Drawing.Point(426, 13)
        Me.ChPiel.Name = "ChPiel"
        Me.ChPiel.Properties.Caption = "Piel"
        Me.ChPiel.Size = New System.Drawing.Size(75, 19)
        Me.ChPiel.TabIndex = 7
        '
        'ChCabeza
        '
        Me.ChCabeza.Location = New System.Drawing.Point(331, 38)
        Me.ChCabeza.Name = "ChCabeza"
        Me.ChCabeza.Properties.Caption = "Cabeza"
        Me.ChCabeza.Size = New System.Drawing.Size(75, 19)
        Me.ChCabeza.TabIndex = 6
        '
        'ChDigestivo
        '
        Me.ChDigestivo.Location = New System.Drawing.Point(331, 13)
        Me.ChDigestivo.Name = "ChDigestivo"
        Me.ChDigestivo.Properties.Caption = "Digestivo"
        Me.ChDigestivo.Size = New System.Drawing.Size(75, 19)
        Me.ChDigestivo.TabIndex = 5
        '
        'ChCorazon
        '
        Me.ChCorazon.Location = New System.Drawing.Point(250, 38)
        Me.ChCorazon.Name = "ChCorazon"
        Me.ChCorazon.Properties.Caption = "Corazón"
        Me.ChCorazon.Size = New System.Drawing.Size(75, 19)
        Me.ChCorazon.TabIndex = 4
        '
        'ChRinon
        '
        Me.ChRinon.Location = New System.Drawing.Point(250, 13)
        Me.ChRinon.Name = "ChRinon"
        Me.ChRinon.Properties.Caption = "Riñón"
        Me.ChRinon.Size = New System.Drawing.Size(75, 19)
        Me.ChRinon.TabIndex = 3
        '
        'ChPulmon
        '
        Me.ChPulmon.Location = New System.Drawing.Point(169, 38)
        Me.ChPulmon.Name = "ChPulmon"
        Me.ChPulmon.Properties.Caption = "Pulmón"
        Me.ChPulmon.Size = New System.Drawing.Size(75, 19)
        Me.ChPulmon.TabIndex = 2
        '
        'ChHigado
        '
        Me.ChHigado.Location = New System.Drawing.Point(169, 13)
        Me.ChHigado.Name = "ChHigado"
        Me.ChHigado.Properties.Caption = "Hígado"
        Me.ChHigado.Size = New System.Drawing.Size(75, 19)
        Me.ChHigado.TabIndex = 1
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl1.Appearance.Options.UseFont = true
        Me.LabelControl1.Location = New System.Drawing.Point(14, 16)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(131, 13)
        Me.LabelControl1.TabIndex = 0
        Me.LabelControl1.Text = "Decomisos de vísceras:"
        '
        'PanelTopIntervencion
        '
        Me.PanelTopIntervencion.Controls.Add(Me.LUsuarioLiberacion)
        Me.PanelTopIntervencion.Controls.Add(Me.LUsuarioIntervencion)
        Me.PanelTopIntervencion.Controls.Add(Me.BLiberar)
        Me.PanelTopIntervencion.Controls.Add(Me.BIntervenir)
        Me.PanelTopIntervencion.Controls.Add(Me.TMotivoIntervencion)
        Me.PanelTopIntervencion.Controls.Add(Me.Label37)
        Me.PanelTopIntervencion.Controls.Add(Me.TFechaLiberacion)
        Me.PanelTopIntervencion.Controls.Add(Me.Label36)
        Me.PanelTopIntervencion.Controls.Add(Me.TFechaIntervencion)
        Me.PanelTopIntervencion.Controls.Add(Me.Label35)
        Me.PanelTopIntervencion.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelTopIntervencion.Location = New System.Drawing.Point(3, 3)
        Me.PanelTopIntervencion.Name = "PanelTopIntervencion"
        Me.PanelTopIntervencion.Size = New System.Drawing.Size(830, 100)
        Me.PanelTopIntervencion.TabIndex = 8
        '
        'LUsuarioLiberacion
        '
        Me.LUsuarioLiberacion.AutoSize = true
        Me.LUsuarioLiberacion.Location = New System.Drawing.Point(329, 76)
        Me.LUsuarioLiberacion.Name = "LUsuarioLiberacion"
        Me.LUsuarioLiberacion.Size = New System.Drawing.Size(19, 13)
        Me.LUsuarioLiberacion.TabIndex = 12
        Me.LUsuarioLiberacion.Text = "..."
        '
        'LUsuarioIntervencion
        '
        Me.LUsuarioIntervencion.AutoSize = true
        Me.LUsuarioIntervencion.Location = New System.Drawing.Point(329, 33)
        Me.LUsuarioIntervencion.Name = "LUsuarioIntervencion"
        Me.LUsuarioIntervencion.Size = New System.Drawing.Size(19, 13)
        Me.LUsuarioIntervencion.TabIndex = 11
        Me.LUsuarioIntervencion.Text = "..."
        '
        'BLiberar
        '
        Me.BLiberar.Enabled = false
        Me.BLiberar.Location = New System.Drawing.Point(14, 52)
        Me.BLiberar.Name = "BLiberar"
        Me.BLiberar.Size = New System.Drawing.Size(156, 37)
        Me.BLiberar.TabIndex = 10
        Me.BLiberar.Text = "Liberar intervención"
        '
        'BIntervenir
        '
        Me.BIntervenir.Location = New System.Drawing.Point(14, 8)
        Me.BIntervenir.Name = "BIntervenir"
        Me.BIntervenir.Size = New System.Drawing.Size(156, 37)
        Me.BIntervenir.TabIndex = 9
        Me.BIntervenir.Text = "Intervenir canal"
        '
        'TMotivoIntervencion
        '
        Me.TMotivoIntervencion.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom)  _
            Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.TMotivoIntervencion.Location = New System.Drawing.Point(507, 11)
        Me.TMotivoIntervencion.Name = "TMotivoIntervencion"
        Me.TMotivoIntervencion.Size = New System.Drawing.Size(305, 77)
        Me.TMotivoIntervencion.TabIndex = 8
        '
        'Label37
        '
        Me.Label37.AutoSize = true
        Me.Label37.Location = New System.Drawing.Point(462, 13)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(39, 13)
        Me.Label37.TabIndex = 7
        Me.Label37.Text = "Motivo"
        '
        'TFechaLiberacion
        '
        Me.TFechaLiberacion.Enabled = false
        Me.TFechaLiberacion.Location = New System.Drawing.Point(315, 53)
        Me.TFechaLiberacion.Name = "TFechaLiberacion"
        Me.TFechaLiberacion.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TFechaLiberacion.Size = New System.Drawing.Size(125, 20)
        Me.TFechaLiberacion.TabIndex = 6
        '
        'Label36
        '
        Me.Label36.AutoSize = true
        Me.Label36.Location = New System.Drawing.Point(187, 56)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(102, 13)
        Me.Label36.TabIndex = 5
        Me.Label36.Text = "Fecha de liberación "
        '
        'TFechaIntervencion
        '
        Me.TFechaIntervencion.Enabled = false
        Me.TFechaIntervencion.Location = New System.Drawing.Point(315, 10)
        Me.TFechaIntervencion.Name = "TFechaIntervencion"
        Me.TFechaIntervencion.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TFechaIntervencion.Size = New System.Drawing.Size(124, 20)
        Me.TFechaIntervencion.TabIndex = 4
        '
        'Label35
        '
        Me.Label35.AutoSize = true
        Me.Label35.Location = New System.Drawing.Point(186, 13)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(113, 13)
        Me.Label35.TabIndex = 3
        Me.Label35.Text = "Fecha de intervención"
        '
        'TabPageObservaciones
        '
        Me.TabPageObservaciones.Controls.Add(Me.TObsHigados)
        Me.TabPageObservaciones.Controls.Add(Me.Label34)
        Me.TabPageObservaciones.Controls.Add(Me.Label12)
        Me.TabPageObservaciones.Controls.Add(Me.TObservacion)
        Me.TabPageObservaciones.Location = New System.Drawing.Point(4, 22)
        Me.TabPageObservaciones.Name = "TabPageObservaciones"
        Me.TabPageObservaciones.Size = New System.Drawing.Size(836, 494)
        Me.TabPageObservaciones.TabIndex = 2
        Me.TabPageObservaciones.Text = "Observaciones"
        Me.TabPageObservaciones.UseVisualStyleBackColor = true
        '
        'FMatVPartidaLinea
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(868, 605)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.PanelTop)
        Me.Controls.Add(Me.ToolStrip1)
        Me.KeyPreview = true
        Me.MinimizeBox = false
        Me.Name = "FMatVPartidaLinea"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Línea de partida"
        Me.GroupBox1.ResumeLayout(false)
        Me.GroupBox1.PerformLayout
        Me.GroupBox2.ResumeLayout(false)
        Me.GroupBox2.PerformLayout
        Me.GrSacrificio.ResumeLayout(false)
        Me.GrSacrificio.PerformLayout
        Me.GrCrianza.ResumeLayout(false)
        Me.GrCrianza.PerformLayout
        Me.GrNacimiento.ResumeLayout(false)
        Me.GrNacimiento.PerformLayout
        Me.GrDocumentos.ResumeLayout(false)
        Me.GrDocumentos.PerformLayout
        Me.ToolStrip1.ResumeLayout(false)
        Me.ToolStrip1.PerformLayout
        Me.PanelTop.ResumeLayout(false)
        Me.PanelTop.PerformLayout
        Me.GroupBox3.ResumeLayout(false)
        Me.GroupBox3.PerformLayout
        CType(Me.ChCanalIntervenida.Properties,System.ComponentModel.ISupportInitialize).EndInit
        Me.TabControl1.ResumeLayout(false)
        Me.TabDatos.ResumeLayout(false)
        Me.TabPageDecomisos.ResumeLayout(false)
        Me.TabPageDecomisos.PerformLayout
        Me.TS1.ResumeLayout(false)
        Me.TS1.PerformLayout
        CType(Me.PanelDecTop,System.ComponentModel.ISupportInitialize).EndInit
        Me.PanelDecTop.ResumeLayout(false)
        Me.PanelDecTop.PerformLayout
        CType(Me.ChPiel.Properties,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.ChCabeza.Properties,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.ChDigestivo.Properties,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.ChCorazon.Properties,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.ChRinon.Properties,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.ChPulmon.Properties,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.ChHigado.Properties,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.PanelTopIntervencion,System.ComponentModel.ISupportInitialize).EndInit
        Me.PanelTopIntervencion.ResumeLayout(false)
        Me.PanelTopIntervencion.PerformLayout
        CType(Me.TMotivoIntervencion.Properties,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.TFechaLiberacion.Properties,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.TFechaIntervencion.Properties,System.ComponentModel.ISupportInitialize).EndInit
        Me.TabPageObservaciones.ResumeLayout(false)
        Me.TabPageObservaciones.PerformLayout
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub

End Class
End Namespace
