<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FPropiedadesControl
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.TSB_Aceptar = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Cancelar = New System.Windows.Forms.ToolStripButton()
        Me.GrDatosPrincipales = New System.Windows.Forms.GroupBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TPadre = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CoFormato = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TTexto = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TTipo = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TControl = New System.Windows.Forms.TextBox()
        Me.LControl = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.GrDimensiones = New System.Windows.Forms.GroupBox()
        Me.TAlto = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TAncho = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.GrOrigenManual = New System.Windows.Forms.GroupBox()
        Me.TOrigenY = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TOrigenX = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.LColorTexto = New System.Windows.Forms.Label()
        Me.LColorFondo = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.ChSubrayada = New System.Windows.Forms.CheckBox()
        Me.ChCursiva = New System.Windows.Forms.CheckBox()
        Me.ChNegrita = New System.Windows.Forms.CheckBox()
        Me.CoTamaFuente = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.BFuente = New System.Windows.Forms.Button()
        Me.CoFuente = New System.Windows.Forms.ComboBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.LEjemplo = New System.Windows.Forms.Label()
        Me.GrAlineacion = New System.Windows.Forms.GroupBox()
        Me.RaBR = New System.Windows.Forms.RadioButton()
        Me.RaBC = New System.Windows.Forms.RadioButton()
        Me.RaBL = New System.Windows.Forms.RadioButton()
        Me.RaR = New System.Windows.Forms.RadioButton()
        Me.RaC = New System.Windows.Forms.RadioButton()
        Me.RaL = New System.Windows.Forms.RadioButton()
        Me.RaTR = New System.Windows.Forms.RadioButton()
        Me.RaTC = New System.Windows.Forms.RadioButton()
        Me.RaTL = New System.Windows.Forms.RadioButton()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.RaDockNada = New System.Windows.Forms.RadioButton()
        Me.RaDockAbajo = New System.Windows.Forms.RadioButton()
        Me.RaDockDerecha = New System.Windows.Forms.RadioButton()
        Me.RaDockTodo = New System.Windows.Forms.RadioButton()
        Me.RaDockIzquierda = New System.Windows.Forms.RadioButton()
        Me.RaDockArriba = New System.Windows.Forms.RadioButton()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.ChAnclaR = New System.Windows.Forms.CheckBox()
        Me.ChAnclaL = New System.Windows.Forms.CheckBox()
        Me.ChAnclaB = New System.Windows.Forms.CheckBox()
        Me.ChAnclaT = New System.Windows.Forms.CheckBox()
        Me.ToolStrip1.SuspendLayout()
        Me.GrDatosPrincipales.SuspendLayout()
        Me.GrDimensiones.SuspendLayout()
        Me.GrOrigenManual.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GrAlineacion.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_Aceptar, Me.TSB_Cancelar})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(476, 25)
        Me.ToolStrip1.TabIndex = 1
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'TSB_Aceptar
        '
        Me.TSB_Aceptar.Image = Global.PelveDor.My.Resources.Resources.Aceptar_16
        Me.TSB_Aceptar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Aceptar.Name = "TSB_Aceptar"
        Me.TSB_Aceptar.Size = New System.Drawing.Size(88, 22)
        Me.TSB_Aceptar.Text = "(F3) &Aceptar"
        '
        'TSB_Cancelar
        '
        Me.TSB_Cancelar.Image = Global.PelveDor.My.Resources.Resources.Cancelar
        Me.TSB_Cancelar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Cancelar.Name = "TSB_Cancelar"
        Me.TSB_Cancelar.Size = New System.Drawing.Size(69, 22)
        Me.TSB_Cancelar.Text = "&Cancelar"
        '
        'GrDatosPrincipales
        '
        Me.GrDatosPrincipales.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrDatosPrincipales.Controls.Add(Me.Label15)
        Me.GrDatosPrincipales.Controls.Add(Me.Label14)
        Me.GrDatosPrincipales.Controls.Add(Me.Label4)
        Me.GrDatosPrincipales.Controls.Add(Me.TPadre)
        Me.GrDatosPrincipales.Controls.Add(Me.Label1)
        Me.GrDatosPrincipales.Controls.Add(Me.CoFormato)
        Me.GrDatosPrincipales.Controls.Add(Me.Label12)
        Me.GrDatosPrincipales.Controls.Add(Me.Label5)
        Me.GrDatosPrincipales.Controls.Add(Me.TTexto)
        Me.GrDatosPrincipales.Controls.Add(Me.Label3)
        Me.GrDatosPrincipales.Controls.Add(Me.TTipo)
        Me.GrDatosPrincipales.Controls.Add(Me.Label2)
        Me.GrDatosPrincipales.Controls.Add(Me.TControl)
        Me.GrDatosPrincipales.Controls.Add(Me.LControl)
        Me.GrDatosPrincipales.Controls.Add(Me.Label16)
        Me.GrDatosPrincipales.Location = New System.Drawing.Point(12, 37)
        Me.GrDatosPrincipales.Name = "GrDatosPrincipales"
        Me.GrDatosPrincipales.Size = New System.Drawing.Size(452, 142)
        Me.GrDatosPrincipales.TabIndex = 2
        Me.GrDatosPrincipales.TabStop = False
        Me.GrDatosPrincipales.Text = "Datos principales"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(232, 126)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(70, 13)
        Me.Label15.TabIndex = 16
        Me.Label15.Text = "##FECHA##"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(327, 114)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(114, 13)
        Me.Label14.TabIndex = 15
        Me.Label14.Text = "{{SQL:InstrucciónSql}}"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(232, 114)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(90, 13)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "{{nºSQL-Campo}}"
        '
        'TPadre
        '
        Me.TPadre.Location = New System.Drawing.Point(366, 27)
        Me.TPadre.Name = "TPadre"
        Me.TPadre.Size = New System.Drawing.Size(68, 20)
        Me.TPadre.TabIndex = 13
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(325, 30)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(35, 13)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = "Padre"
        '
        'CoFormato
        '
        Me.CoFormato.FormattingEnabled = True
        Me.CoFormato.Location = New System.Drawing.Point(74, 111)
        Me.CoFormato.Name = "CoFormato"
        Me.CoFormato.Size = New System.Drawing.Size(151, 21)
        Me.CoFormato.TabIndex = 11
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(17, 113)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(45, 13)
        Me.Label12.TabIndex = 10
        Me.Label12.Text = "Formato"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(106, 82)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(0, 13)
        Me.Label5.TabIndex = 6
        '
        'TTexto
        '
        Me.TTexto.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TTexto.Location = New System.Drawing.Point(74, 48)
        Me.TTexto.Multiline = True
        Me.TTexto.Name = "TTexto"
        Me.TTexto.Size = New System.Drawing.Size(360, 62)
        Me.TTexto.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(17, 56)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(34, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Texto"
        '
        'TTipo
        '
        Me.TTipo.Enabled = False
        Me.TTipo.Location = New System.Drawing.Point(241, 27)
        Me.TTipo.Name = "TTipo"
        Me.TTipo.Size = New System.Drawing.Size(68, 20)
        Me.TTipo.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(157, 30)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(78, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Tipo de control"
        '
        'TControl
        '
        Me.TControl.Enabled = False
        Me.TControl.Location = New System.Drawing.Point(74, 27)
        Me.TControl.Name = "TControl"
        Me.TControl.Size = New System.Drawing.Size(77, 20)
        Me.TControl.TabIndex = 1
        '
        'LControl
        '
        Me.LControl.AutoSize = True
        Me.LControl.Location = New System.Drawing.Point(17, 30)
        Me.LControl.Name = "LControl"
        Me.LControl.Size = New System.Drawing.Size(40, 13)
        Me.LControl.TabIndex = 0
        Me.LControl.Text = "Control"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(328, 126)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(87, 13)
        Me.Label16.TabIndex = 17
        Me.Label16.Text = "##FECHA:fmt##"
        '
        'GrDimensiones
        '
        Me.GrDimensiones.Controls.Add(Me.TAlto)
        Me.GrDimensiones.Controls.Add(Me.Label7)
        Me.GrDimensiones.Controls.Add(Me.TAncho)
        Me.GrDimensiones.Controls.Add(Me.Label8)
        Me.GrDimensiones.Location = New System.Drawing.Point(149, 185)
        Me.GrDimensiones.Name = "GrDimensiones"
        Me.GrDimensiones.Size = New System.Drawing.Size(154, 71)
        Me.GrDimensiones.TabIndex = 6
        Me.GrDimensiones.TabStop = False
        Me.GrDimensiones.Text = "Dimensiones"
        '
        'TAlto
        '
        Me.TAlto.Location = New System.Drawing.Point(74, 40)
        Me.TAlto.Name = "TAlto"
        Me.TAlto.Size = New System.Drawing.Size(69, 20)
        Me.TAlto.TabIndex = 5
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(15, 43)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(25, 13)
        Me.Label7.TabIndex = 4
        Me.Label7.Text = "Alto"
        '
        'TAncho
        '
        Me.TAncho.Location = New System.Drawing.Point(74, 19)
        Me.TAncho.Name = "TAncho"
        Me.TAncho.Size = New System.Drawing.Size(69, 20)
        Me.TAncho.TabIndex = 3
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(15, 22)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(38, 13)
        Me.Label8.TabIndex = 2
        Me.Label8.Text = "Ancho"
        '
        'GrOrigenManual
        '
        Me.GrOrigenManual.Controls.Add(Me.TOrigenY)
        Me.GrOrigenManual.Controls.Add(Me.Label6)
        Me.GrOrigenManual.Controls.Add(Me.TOrigenX)
        Me.GrOrigenManual.Controls.Add(Me.Label9)
        Me.GrOrigenManual.Location = New System.Drawing.Point(12, 185)
        Me.GrOrigenManual.Name = "GrOrigenManual"
        Me.GrOrigenManual.Size = New System.Drawing.Size(131, 71)
        Me.GrOrigenManual.TabIndex = 5
        Me.GrOrigenManual.TabStop = False
        Me.GrOrigenManual.Text = "Origen"
        '
        'TOrigenY
        '
        Me.TOrigenY.Location = New System.Drawing.Point(49, 40)
        Me.TOrigenY.Name = "TOrigenY"
        Me.TOrigenY.Size = New System.Drawing.Size(69, 20)
        Me.TOrigenY.TabIndex = 5
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(15, 43)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(14, 13)
        Me.Label6.TabIndex = 4
        Me.Label6.Text = "Y"
        '
        'TOrigenX
        '
        Me.TOrigenX.Location = New System.Drawing.Point(49, 19)
        Me.TOrigenX.Name = "TOrigenX"
        Me.TOrigenX.Size = New System.Drawing.Size(69, 20)
        Me.TOrigenX.TabIndex = 3
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(15, 22)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(14, 13)
        Me.Label9.TabIndex = 2
        Me.Label9.Text = "X"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.LColorTexto)
        Me.GroupBox1.Controls.Add(Me.LColorFondo)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Location = New System.Drawing.Point(310, 185)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(154, 71)
        Me.GroupBox1.TabIndex = 7
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Color"
        '
        'LColorTexto
        '
        Me.LColorTexto.BackColor = System.Drawing.SystemColors.ControlText
        Me.LColorTexto.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LColorTexto.Location = New System.Drawing.Point(58, 41)
        Me.LColorTexto.Name = "LColorTexto"
        Me.LColorTexto.Size = New System.Drawing.Size(78, 21)
        Me.LColorTexto.TabIndex = 6
        '
        'LColorFondo
        '
        Me.LColorFondo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LColorFondo.Location = New System.Drawing.Point(58, 17)
        Me.LColorFondo.Name = "LColorFondo"
        Me.LColorFondo.Size = New System.Drawing.Size(78, 21)
        Me.LColorFondo.TabIndex = 5
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(15, 43)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(34, 13)
        Me.Label10.TabIndex = 4
        Me.Label10.Text = "Texto"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(15, 22)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(37, 13)
        Me.Label11.TabIndex = 2
        Me.Label11.Text = "Fondo"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.ChSubrayada)
        Me.GroupBox2.Controls.Add(Me.ChCursiva)
        Me.GroupBox2.Controls.Add(Me.ChNegrita)
        Me.GroupBox2.Controls.Add(Me.CoTamaFuente)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.BFuente)
        Me.GroupBox2.Controls.Add(Me.CoFuente)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 262)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(291, 80)
        Me.GroupBox2.TabIndex = 8
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Fuente"
        '
        'ChSubrayada
        '
        Me.ChSubrayada.Appearance = System.Windows.Forms.Appearance.Button
        Me.ChSubrayada.AutoSize = True
        Me.ChSubrayada.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChSubrayada.Location = New System.Drawing.Point(229, 44)
        Me.ChSubrayada.Name = "ChSubrayada"
        Me.ChSubrayada.Size = New System.Drawing.Size(54, 25)
        Me.ChSubrayada.TabIndex = 9
        Me.ChSubrayada.Text = "Subray."
        Me.ToolTip1.SetToolTip(Me.ChSubrayada, "Cursiva")
        Me.ChSubrayada.UseVisualStyleBackColor = True
        '
        'ChCursiva
        '
        Me.ChCursiva.Appearance = System.Windows.Forms.Appearance.Button
        Me.ChCursiva.AutoSize = True
        Me.ChCursiva.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChCursiva.Location = New System.Drawing.Point(169, 44)
        Me.ChCursiva.Name = "ChCursiva"
        Me.ChCursiva.Size = New System.Drawing.Size(56, 25)
        Me.ChCursiva.TabIndex = 8
        Me.ChCursiva.Text = "Cursiva"
        Me.ToolTip1.SetToolTip(Me.ChCursiva, "Cursiva")
        Me.ChCursiva.UseVisualStyleBackColor = True
        '
        'ChNegrita
        '
        Me.ChNegrita.Appearance = System.Windows.Forms.Appearance.Button
        Me.ChNegrita.AutoSize = True
        Me.ChNegrita.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChNegrita.Location = New System.Drawing.Point(109, 44)
        Me.ChNegrita.Name = "ChNegrita"
        Me.ChNegrita.Size = New System.Drawing.Size(57, 25)
        Me.ChNegrita.TabIndex = 7
        Me.ChNegrita.Text = "Negrita"
        Me.ToolTip1.SetToolTip(Me.ChNegrita, "Negrita")
        Me.ChNegrita.UseVisualStyleBackColor = True
        '
        'CoTamaFuente
        '
        Me.CoTamaFuente.FormattingEnabled = True
        Me.CoTamaFuente.Location = New System.Drawing.Point(55, 46)
        Me.CoTamaFuente.Name = "CoTamaFuente"
        Me.CoTamaFuente.Size = New System.Drawing.Size(48, 21)
        Me.CoTamaFuente.TabIndex = 6
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(7, 49)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(46, 13)
        Me.Label13.TabIndex = 5
        Me.Label13.Text = "Tamaño"
        '
        'BFuente
        '
        Me.BFuente.Location = New System.Drawing.Point(248, 17)
        Me.BFuente.Name = "BFuente"
        Me.BFuente.Size = New System.Drawing.Size(32, 23)
        Me.BFuente.TabIndex = 1
        Me.BFuente.Text = "..."
        Me.BFuente.UseVisualStyleBackColor = True
        '
        'CoFuente
        '
        Me.CoFuente.FormattingEnabled = True
        Me.CoFuente.Location = New System.Drawing.Point(10, 19)
        Me.CoFuente.Name = "CoFuente"
        Me.CoFuente.Size = New System.Drawing.Size(232, 21)
        Me.CoFuente.TabIndex = 0
        '
        'LEjemplo
        '
        Me.LEjemplo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LEjemplo.Location = New System.Drawing.Point(328, 279)
        Me.LEjemplo.Name = "LEjemplo"
        Me.LEjemplo.Size = New System.Drawing.Size(117, 40)
        Me.LEjemplo.TabIndex = 9
        Me.LEjemplo.Text = "EJEMPLO"
        Me.LEjemplo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GrAlineacion
        '
        Me.GrAlineacion.Controls.Add(Me.RaBR)
        Me.GrAlineacion.Controls.Add(Me.RaBC)
        Me.GrAlineacion.Controls.Add(Me.RaBL)
        Me.GrAlineacion.Controls.Add(Me.RaR)
        Me.GrAlineacion.Controls.Add(Me.RaC)
        Me.GrAlineacion.Controls.Add(Me.RaL)
        Me.GrAlineacion.Controls.Add(Me.RaTR)
        Me.GrAlineacion.Controls.Add(Me.RaTC)
        Me.GrAlineacion.Controls.Add(Me.RaTL)
        Me.GrAlineacion.Location = New System.Drawing.Point(310, 348)
        Me.GrAlineacion.Name = "GrAlineacion"
        Me.GrAlineacion.Size = New System.Drawing.Size(154, 116)
        Me.GrAlineacion.TabIndex = 10
        Me.GrAlineacion.TabStop = False
        Me.GrAlineacion.Text = "Alineación"
        '
        'RaBR
        '
        Me.RaBR.Appearance = System.Windows.Forms.Appearance.Button
        Me.RaBR.Location = New System.Drawing.Point(88, 77)
        Me.RaBR.Name = "RaBR"
        Me.RaBR.Size = New System.Drawing.Size(29, 23)
        Me.RaBR.TabIndex = 21
        Me.RaBR.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RaBR.UseVisualStyleBackColor = True
        '
        'RaBC
        '
        Me.RaBC.Appearance = System.Windows.Forms.Appearance.Button
        Me.RaBC.Location = New System.Drawing.Point(53, 77)
        Me.RaBC.Name = "RaBC"
        Me.RaBC.Size = New System.Drawing.Size(29, 23)
        Me.RaBC.TabIndex = 20
        Me.RaBC.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RaBC.UseVisualStyleBackColor = True
        '
        'RaBL
        '
        Me.RaBL.Appearance = System.Windows.Forms.Appearance.Button
        Me.RaBL.Location = New System.Drawing.Point(18, 77)
        Me.RaBL.Name = "RaBL"
        Me.RaBL.Size = New System.Drawing.Size(29, 23)
        Me.RaBL.TabIndex = 19
        Me.RaBL.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RaBL.UseVisualStyleBackColor = True
        '
        'RaR
        '
        Me.RaR.Appearance = System.Windows.Forms.Appearance.Button
        Me.RaR.Location = New System.Drawing.Point(88, 54)
        Me.RaR.Name = "RaR"
        Me.RaR.Size = New System.Drawing.Size(29, 23)
        Me.RaR.TabIndex = 18
        Me.RaR.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RaR.UseVisualStyleBackColor = True
        '
        'RaC
        '
        Me.RaC.Appearance = System.Windows.Forms.Appearance.Button
        Me.RaC.Location = New System.Drawing.Point(53, 54)
        Me.RaC.Name = "RaC"
        Me.RaC.Size = New System.Drawing.Size(29, 23)
        Me.RaC.TabIndex = 17
        Me.RaC.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RaC.UseVisualStyleBackColor = True
        '
        'RaL
        '
        Me.RaL.Appearance = System.Windows.Forms.Appearance.Button
        Me.RaL.Checked = True
        Me.RaL.Location = New System.Drawing.Point(18, 54)
        Me.RaL.Name = "RaL"
        Me.RaL.Size = New System.Drawing.Size(29, 23)
        Me.RaL.TabIndex = 16
        Me.RaL.TabStop = True
        Me.RaL.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RaL.UseVisualStyleBackColor = True
        '
        'RaTR
        '
        Me.RaTR.Appearance = System.Windows.Forms.Appearance.Button
        Me.RaTR.Location = New System.Drawing.Point(88, 31)
        Me.RaTR.Name = "RaTR"
        Me.RaTR.Size = New System.Drawing.Size(29, 23)
        Me.RaTR.TabIndex = 15
        Me.RaTR.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RaTR.UseVisualStyleBackColor = True
        '
        'RaTC
        '
        Me.RaTC.Appearance = System.Windows.Forms.Appearance.Button
        Me.RaTC.Location = New System.Drawing.Point(53, 31)
        Me.RaTC.Name = "RaTC"
        Me.RaTC.Size = New System.Drawing.Size(29, 23)
        Me.RaTC.TabIndex = 14
        Me.RaTC.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RaTC.UseVisualStyleBackColor = True
        '
        'RaTL
        '
        Me.RaTL.Appearance = System.Windows.Forms.Appearance.Button
        Me.RaTL.Location = New System.Drawing.Point(18, 31)
        Me.RaTL.Name = "RaTL"
        Me.RaTL.Size = New System.Drawing.Size(29, 23)
        Me.RaTL.TabIndex = 13
        Me.RaTL.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RaTL.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.RaDockNada)
        Me.GroupBox4.Controls.Add(Me.RaDockAbajo)
        Me.GroupBox4.Controls.Add(Me.RaDockDerecha)
        Me.GroupBox4.Controls.Add(Me.RaDockTodo)
        Me.GroupBox4.Controls.Add(Me.RaDockIzquierda)
        Me.GroupBox4.Controls.Add(Me.RaDockArriba)
        Me.GroupBox4.Location = New System.Drawing.Point(12, 348)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(131, 148)
        Me.GroupBox4.TabIndex = 11
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Dock"
        '
        'RaDockNada
        '
        Me.RaDockNada.Appearance = System.Windows.Forms.Appearance.Button
        Me.RaDockNada.Checked = True
        Me.RaDockNada.Location = New System.Drawing.Point(6, 115)
        Me.RaDockNada.Name = "RaDockNada"
        Me.RaDockNada.Size = New System.Drawing.Size(118, 23)
        Me.RaDockNada.TabIndex = 17
        Me.RaDockNada.TabStop = True
        Me.RaDockNada.Text = "(Nada)"
        Me.RaDockNada.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RaDockNada.UseVisualStyleBackColor = True
        '
        'RaDockAbajo
        '
        Me.RaDockAbajo.Appearance = System.Windows.Forms.Appearance.Button
        Me.RaDockAbajo.Location = New System.Drawing.Point(6, 93)
        Me.RaDockAbajo.Name = "RaDockAbajo"
        Me.RaDockAbajo.Size = New System.Drawing.Size(118, 23)
        Me.RaDockAbajo.TabIndex = 16
        Me.RaDockAbajo.Text = "Abajo"
        Me.RaDockAbajo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RaDockAbajo.UseVisualStyleBackColor = True
        '
        'RaDockDerecha
        '
        Me.RaDockDerecha.Appearance = System.Windows.Forms.Appearance.Button
        Me.RaDockDerecha.Location = New System.Drawing.Point(94, 41)
        Me.RaDockDerecha.Name = "RaDockDerecha"
        Me.RaDockDerecha.Size = New System.Drawing.Size(30, 53)
        Me.RaDockDerecha.TabIndex = 15
        Me.RaDockDerecha.Text = "D"
        Me.RaDockDerecha.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RaDockDerecha.UseVisualStyleBackColor = True
        '
        'RaDockTodo
        '
        Me.RaDockTodo.Appearance = System.Windows.Forms.Appearance.Button
        Me.RaDockTodo.Location = New System.Drawing.Point(28, 41)
        Me.RaDockTodo.Name = "RaDockTodo"
        Me.RaDockTodo.Size = New System.Drawing.Size(67, 53)
        Me.RaDockTodo.TabIndex = 14
        Me.RaDockTodo.Text = "Todo"
        Me.RaDockTodo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RaDockTodo.UseVisualStyleBackColor = True
        '
        'RaDockIzquierda
        '
        Me.RaDockIzquierda.Appearance = System.Windows.Forms.Appearance.Button
        Me.RaDockIzquierda.Location = New System.Drawing.Point(6, 41)
        Me.RaDockIzquierda.Name = "RaDockIzquierda"
        Me.RaDockIzquierda.Size = New System.Drawing.Size(23, 53)
        Me.RaDockIzquierda.TabIndex = 13
        Me.RaDockIzquierda.Text = "I"
        Me.RaDockIzquierda.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RaDockIzquierda.UseVisualStyleBackColor = True
        '
        'RaDockArriba
        '
        Me.RaDockArriba.Appearance = System.Windows.Forms.Appearance.Button
        Me.RaDockArriba.Location = New System.Drawing.Point(6, 19)
        Me.RaDockArriba.Name = "RaDockArriba"
        Me.RaDockArriba.Size = New System.Drawing.Size(118, 23)
        Me.RaDockArriba.TabIndex = 12
        Me.RaDockArriba.Text = "Arriba"
        Me.RaDockArriba.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RaDockArriba.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.ChAnclaR)
        Me.GroupBox5.Controls.Add(Me.ChAnclaL)
        Me.GroupBox5.Controls.Add(Me.ChAnclaB)
        Me.GroupBox5.Controls.Add(Me.ChAnclaT)
        Me.GroupBox5.Location = New System.Drawing.Point(152, 348)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(151, 116)
        Me.GroupBox5.TabIndex = 12
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Ancla"
        '
        'ChAnclaR
        '
        Me.ChAnclaR.Appearance = System.Windows.Forms.Appearance.Button
        Me.ChAnclaR.AutoSize = True
        Me.ChAnclaR.Location = New System.Drawing.Point(85, 51)
        Me.ChAnclaR.Name = "ChAnclaR"
        Me.ChAnclaR.Size = New System.Drawing.Size(58, 23)
        Me.ChAnclaR.TabIndex = 3
        Me.ChAnclaR.Text = "Derecha"
        Me.ChAnclaR.UseVisualStyleBackColor = True
        '
        'ChAnclaL
        '
        Me.ChAnclaL.Appearance = System.Windows.Forms.Appearance.Button
        Me.ChAnclaL.AutoSize = True
        Me.ChAnclaL.Checked = True
        Me.ChAnclaL.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChAnclaL.Location = New System.Drawing.Point(5, 51)
        Me.ChAnclaL.Name = "ChAnclaL"
        Me.ChAnclaL.Size = New System.Drawing.Size(60, 23)
        Me.ChAnclaL.TabIndex = 2
        Me.ChAnclaL.Text = "Izquierda"
        Me.ChAnclaL.UseVisualStyleBackColor = True
        '
        'ChAnclaB
        '
        Me.ChAnclaB.Appearance = System.Windows.Forms.Appearance.Button
        Me.ChAnclaB.AutoSize = True
        Me.ChAnclaB.Location = New System.Drawing.Point(52, 87)
        Me.ChAnclaB.Name = "ChAnclaB"
        Me.ChAnclaB.Size = New System.Drawing.Size(44, 23)
        Me.ChAnclaB.TabIndex = 1
        Me.ChAnclaB.Text = "Abajo"
        Me.ChAnclaB.UseVisualStyleBackColor = True
        '
        'ChAnclaT
        '
        Me.ChAnclaT.Appearance = System.Windows.Forms.Appearance.Button
        Me.ChAnclaT.AutoSize = True
        Me.ChAnclaT.Checked = True
        Me.ChAnclaT.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChAnclaT.Location = New System.Drawing.Point(52, 19)
        Me.ChAnclaT.Name = "ChAnclaT"
        Me.ChAnclaT.Size = New System.Drawing.Size(44, 23)
        Me.ChAnclaT.TabIndex = 0
        Me.ChAnclaT.Text = "Arriba"
        Me.ChAnclaT.UseVisualStyleBackColor = True
        '
        'FPropiedadesControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(476, 500)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GrAlineacion)
        Me.Controls.Add(Me.LEjemplo)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GrDimensiones)
        Me.Controls.Add(Me.GrOrigenManual)
        Me.Controls.Add(Me.GrDatosPrincipales)
        Me.Controls.Add(Me.ToolStrip1)
        Me.KeyPreview = True
        Me.Name = "FPropiedadesControl"
        Me.Text = "Propiedades de control"
        Me.ToolStrip1.ResumeLayout(false)
        Me.ToolStrip1.PerformLayout
        Me.GrDatosPrincipales.ResumeLayout(false)
        Me.GrDatosPrincipales.PerformLayout
        Me.GrDimensiones.ResumeLayout(false)
        Me.GrDimensiones.PerformLayout
        Me.GrOrigenManual.ResumeLayout(false)
        Me.GrOrigenManual.PerformLayout
        Me.GroupBox1.ResumeLayout(false)
        Me.GroupBox1.PerformLayout
        Me.GroupBox2.ResumeLayout(false)
        Me.GroupBox2.PerformLayout
        Me.GrAlineacion.ResumeLayout(false)
        Me.GroupBox4.ResumeLayout(false)
        Me.GroupBox5.ResumeLayout(false)
        Me.GroupBox5.PerformLayout
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents TSB_Aceptar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Cancelar As System.Windows.Forms.ToolStripButton
    Friend WithEvents GrDatosPrincipales As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TTexto As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TTipo As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TControl As System.Windows.Forms.TextBox
    Friend WithEvents LControl As System.Windows.Forms.Label
    Friend WithEvents GrDimensiones As System.Windows.Forms.GroupBox
    Friend WithEvents TAlto As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TAncho As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents GrOrigenManual As System.Windows.Forms.GroupBox
    Friend WithEvents TOrigenY As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TOrigenX As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents LColorTexto As System.Windows.Forms.Label
    Friend WithEvents LColorFondo As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents BFuente As System.Windows.Forms.Button
    Friend WithEvents CoFuente As System.Windows.Forms.ComboBox
    Friend WithEvents CoTamaFuente As System.Windows.Forms.ComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents ChCursiva As System.Windows.Forms.CheckBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ChNegrita As System.Windows.Forms.CheckBox
    Friend WithEvents ChSubrayada As System.Windows.Forms.CheckBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents LEjemplo As System.Windows.Forms.Label
    Friend WithEvents GrAlineacion As System.Windows.Forms.GroupBox
    Friend WithEvents CoFormato As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents RaDockNada As System.Windows.Forms.RadioButton
    Friend WithEvents RaDockAbajo As System.Windows.Forms.RadioButton
    Friend WithEvents RaDockDerecha As System.Windows.Forms.RadioButton
    Friend WithEvents RaDockTodo As System.Windows.Forms.RadioButton
    Friend WithEvents RaDockIzquierda As System.Windows.Forms.RadioButton
    Friend WithEvents RaDockArriba As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents RaBR As System.Windows.Forms.RadioButton
    Friend WithEvents RaBC As System.Windows.Forms.RadioButton
    Friend WithEvents RaBL As System.Windows.Forms.RadioButton
    Friend WithEvents RaR As System.Windows.Forms.RadioButton
    Friend WithEvents RaC As System.Windows.Forms.RadioButton
    Friend WithEvents RaL As System.Windows.Forms.RadioButton
    Friend WithEvents RaTR As System.Windows.Forms.RadioButton
    Friend WithEvents RaTC As System.Windows.Forms.RadioButton
    Friend WithEvents RaTL As System.Windows.Forms.RadioButton
    Friend WithEvents ChAnclaR As System.Windows.Forms.CheckBox
    Friend WithEvents ChAnclaL As System.Windows.Forms.CheckBox
    Friend WithEvents ChAnclaB As System.Windows.Forms.CheckBox
    Friend WithEvents ChAnclaT As System.Windows.Forms.CheckBox
    Friend WithEvents TPadre As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
End Class
