Namespace StrTrazabilidad
Partial Class FAlbVAgruparEnFra
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FAlbVAgruparEnFra))
        Me.TabC = New System.Windows.Forms.TabControl()
        Me.TabTipo = New System.Windows.Forms.TabPage()
        Me.ChAlbaranesCero = New System.Windows.Forms.CheckBox()
        Me.ChOmitirEnvases = New System.Windows.Forms.CheckBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.TNumero = New System.Windows.Forms.TextBox()
        Me.ChDescripcionLineas = New System.Windows.Forms.CheckBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.CoDelegacion = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ChComprobarPreciosCero = New System.Windows.Forms.CheckBox()
        Me.CoFechaFra = New System.Windows.Forms.ComboBox()
        Me.ChDirCentro = New System.Windows.Forms.CheckBox()
        Me.TCampo = New System.Windows.Forms.TextBox()
        Me.FrT = New System.Windows.Forms.GroupBox()
        Me.OObs_1 = New System.Windows.Forms.RadioButton()
        Me.OObs_0 = New System.Windows.Forms.RadioButton()
        Me.ChObsImp = New System.Windows.Forms.CheckBox()
        Me.ChKg = New System.Windows.Forms.CheckBox()
        Me.ChComprobarCampo = New System.Windows.Forms.CheckBox()
        Me.ChImprimir = New System.Windows.Forms.CheckBox()
        Me.FrFecha = New System.Windows.Forms.GroupBox()
        Me.OFecha_1 = New System.Windows.Forms.RadioButton()
        Me.OFecha_0 = New System.Windows.Forms.RadioButton()
        Me.ChRefPedido = New System.Windows.Forms.CheckBox()
        Me.ChFechaEntrega = New System.Windows.Forms.CheckBox()
        Me.ChRefCliente = New System.Windows.Forms.CheckBox()
        Me.BFechaFra = New System.Windows.Forms.Button()
        Me.TSerie = New System.Windows.Forms.TextBox()
        Me.FrCliente = New System.Windows.Forms.GroupBox()
        Me.OClienteFicha = New System.Windows.Forms.RadioButton()
        Me.OCliente_3 = New System.Windows.Forms.RadioButton()
        Me.LCentro = New System.Windows.Forms.Label()
        Me.ChCentroDado = New System.Windows.Forms.CheckBox()
        Me.OCliente_2 = New System.Windows.Forms.RadioButton()
        Me.TCentro = New System.Windows.Forms.TextBox()
        Me.OCliente_1 = New System.Windows.Forms.RadioButton()
        Me.OCliente_0 = New System.Windows.Forms.RadioButton()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ChDetalles = New System.Windows.Forms.CheckBox()
        Me.FrLineas = New System.Windows.Forms.GroupBox()
        Me.OLineas_3 = New System.Windows.Forms.RadioButton()
        Me.ChRefAlbaran = New System.Windows.Forms.CheckBox()
        Me.OLineas_2 = New System.Windows.Forms.RadioButton()
        Me.OLineas_1 = New System.Windows.Forms.RadioButton()
        Me.OLineas_0 = New System.Windows.Forms.RadioButton()
        Me.TabFiltro = New System.Windows.Forms.TabPage()
        Me.FrMostrar = New System.Windows.Forms.GroupBox()
        Me.TSerieAlb = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.BAgencia = New System.Windows.Forms.Button()
        Me.TAgencia = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.CoAbonos = New System.Windows.Forms.ComboBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.CoEsPe = New System.Windows.Forms.ComboBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TNPedido = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.CoRectificativas = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.ChConformados = New System.Windows.Forms.CheckBox()
        Me.BAgente = New System.Windows.Forms.Button()
        Me.TAgente = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.BDivisa = New System.Windows.Forms.Button()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TFechaConf_1 = New System.Windows.Forms.TextBox()
        Me.TFechaConf_0 = New System.Windows.Forms.TextBox()
        Me.TDivisa = New System.Windows.Forms.TextBox()
        Me.BTipoTercero = New System.Windows.Forms.Button()
        Me.BTipoFact = New System.Windows.Forms.Button()
        Me.TTipoTercero = New System.Windows.Forms.TextBox()
        Me.TTipoFact = New System.Windows.Forms.TextBox()
        Me.TFechaEntrega = New System.Windows.Forms.TextBox()
        Me.BFechaEntrega = New System.Windows.Forms.Button()
        Me.BCliente = New System.Windows.Forms.Button()
        Me.TCliente = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.FrOrden = New System.Windows.Forms.GroupBox()
        Me.OOrden_4 = New System.Windows.Forms.RadioButton()
        Me.OOrden_3 = New System.Windows.Forms.RadioButton()
        Me.OOrden_2 = New System.Windows.Forms.RadioButton()
        Me.OOrden_1 = New System.Windows.Forms.RadioButton()
        Me.OOrden_0 = New System.Windows.Forms.RadioButton()
        Me.TabLista = New System.Windows.Forms.TabPage()
        Me.LCliente = New System.Windows.Forms.Label()
        Me.BFacturar = New System.Windows.Forms.Button()
        Me.LImporte_0 = New System.Windows.Forms.Label()
        Me.L_L_0 = New System.Windows.Forms.Label()
        Me.BFlecha_1 = New System.Windows.Forms.Button()
        Me.BFlecha_0 = New System.Windows.Forms.Button()
        Me.LALB = New System.Windows.Forms.ListBox()
        Me.LDISP = New System.Windows.Forms.ListBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.PanelTop = New System.Windows.Forms.Panel()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.TSB_RehacerLista = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Cerrar = New System.Windows.Forms.ToolStripButton()
        Me.TabC.SuspendLayout()
        Me.TabTipo.SuspendLayout()
        Me.FrT.SuspendLayout()
        Me.FrFecha.SuspendLayout()
        Me.FrCliente.SuspendLayout()
        Me.FrLineas.SuspendLayout()
        Me.TabFiltro.SuspendLayout()
        Me.FrMostrar.SuspendLayout()
        Me.FrOrden.SuspendLayout()
        Me.TabLista.SuspendLayout()
        Me.PanelTop.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabC
        '
        Me.TabC.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.TabC.Controls.Add(Me.TabTipo)
        Me.TabC.Controls.Add(Me.TabFiltro)
        Me.TabC.Controls.Add(Me.TabLista)
        Me.TabC.Location = New System.Drawing.Point(12, 35)
        Me.TabC.Name = "TabC"
        Me.TabC.SelectedIndex = 0
        Me.TabC.Size = New System.Drawing.Size(768, 515)
        Me.TabC.TabIndex = 0
        '
        'TabTipo
        '
        Me.TabTipo.Controls.Add(Me.ChAlbaranesCero)
        Me.TabTipo.Controls.Add(Me.ChOmitirEnvases)
        Me.TabTipo.Controls.Add(Me.Label22)
        Me.TabTipo.Controls.Add(Me.TNumero)
        Me.TabTipo.Controls.Add(Me.ChDescripcionLineas)
        Me.TabTipo.Controls.Add(Me.Label21)
        Me.TabTipo.Controls.Add(Me.CoDelegacion)
        Me.TabTipo.Controls.Add(Me.Label1)
        Me.TabTipo.Controls.Add(Me.ChComprobarPreciosCero)
        Me.TabTipo.Controls.Add(Me.CoFechaFra)
        Me.TabTipo.Controls.Add(Me.ChDirCentro)
        Me.TabTipo.Controls.Add(Me.TCampo)
        Me.TabTipo.Controls.Add(Me.FrT)
        Me.TabTipo.Controls.Add(Me.ChObsImp)
        Me.TabTipo.Controls.Add(Me.ChKg)
        Me.TabTipo.Controls.Add(Me.ChComprobarCampo)
        Me.TabTipo.Controls.Add(Me.ChImprimir)
        Me.TabTipo.Controls.Add(Me.FrFecha)
        Me.TabTipo.Controls.Add(Me.ChRefPedido)
        Me.TabTipo.Controls.Add(Me.ChFechaEntrega)
        Me.TabTipo.Controls.Add(Me.ChRefCliente)
        Me.TabTipo.Controls.Add(Me.BFechaFra)
        Me.TabTipo.Controls.Add(Me.TSerie)
        Me.TabTipo.Controls.Add(Me.FrCliente)
        Me.TabTipo.Controls.Add(Me.Label4)
        Me.TabTipo.Controls.Add(Me.Label3)
        Me.TabTipo.Controls.Add(Me.ChDetalles)
        Me.TabTipo.Controls.Add(Me.FrLineas)
        Me.TabTipo.Location = New System.Drawing.Point(4, 22)
        Me.TabTipo.Name = "TabTipo"
        Me.TabTipo.Padding = New System.Windows.Forms.Padding(3)
        Me.TabTipo.Size = New System.Drawing.Size(760, 489)
        Me.TabTipo.TabIndex = 1
        Me.TabTipo.Text = "Tipo de facturas a generar"
        Me.TabTipo.UseVisualStyleBackColor = True
        '
        'ChAlbaranesCero
        '
        Me.ChAlbaranesCero.AutoSize = True
        Me.ChAlbaranesCero.BackColor = System.Drawing.Color.Transparent
        Me.ChAlbaranesCero.Checked = True
        Me.ChAlbaranesCero.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChAlbaranesCero.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChAlbaranesCero.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChAlbaranesCero.Location = New System.Drawing.Point(347, 414)
        Me.ChAlbaranesCero.Name = "ChAlbaranesCero"
        Me.ChAlbaranesCero.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChAlbaranesCero.Size = New System.Drawing.Size(375, 17)
        Me.ChAlbaranesCero.TabIndex = 97
        Me.ChAlbaranesCero.Text = "Marcar los albaranes de 0€, 0kg, 0ud como facturados sin generar factura"
        Me.ChAlbaranesCero.UseVisualStyleBackColor = False
        '
        'ChOmitirEnvases
        '
        Me.ChOmitirEnvases.AutoSize = True
        Me.ChOmitirEnvases.BackColor = System.Drawing.Color.Transparent
        Me.ChOmitirEnvases.Checked = True
        Me.ChOmitirEnvases.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChOmitirEnvases.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChOmitirEnvases.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChOmitirEnvases.Location = New System.Drawing.Point(347, 391)
        Me.ChOmitirEnvases.Name = "ChOmitirEnvases"
        Me.ChOmitirEnvases.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChOmitirEnvases.Size = New System.Drawing.Size(95, 17)
        Me.ChOmitirEnvases.TabIndex = 96
        Me.ChOmitirEnvases.Text = "Omitir envases"
        Me.ChOmitirEnvases.UseVisualStyleBackColor = False
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label22.Location = New System.Drawing.Point(176, 335)
        Me.Label22.Name = "Label22"
        Me.Label22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label22.Size = New System.Drawing.Size(19, 13)
        Me.Label22.TabIndex = 95
        Me.Label22.Text = "Nº"
        '
        'TNumero
        '
        Me.TNumero.AcceptsReturn = True
        Me.TNumero.BackColor = System.Drawing.SystemColors.Window
        Me.TNumero.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TNumero.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TNumero.Location = New System.Drawing.Point(201, 332)
        Me.TNumero.MaxLength = 0
        Me.TNumero.Name = "TNumero"
        Me.TNumero.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TNumero.Size = New System.Drawing.Size(69, 20)
        Me.TNumero.TabIndex = 94
        Me.TNumero.Tag = "Número sólo para la primera factura"
        '
        'ChDescripcionLineas
        '
        Me.ChDescripcionLineas.AutoSize = True
        Me.ChDescripcionLineas.BackColor = System.Drawing.Color.Transparent
        Me.ChDescripcionLineas.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChDescripcionLineas.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChDescripcionLineas.Location = New System.Drawing.Point(347, 164)
        Me.ChDescripcionLineas.Name = "ChDescripcionLineas"
        Me.ChDescripcionLineas.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChDescripcionLineas.Size = New System.Drawing.Size(325, 17)
        Me.ChDescripcionLineas.TabIndex = 93
        Me.ChDescripcionLineas.Text = "LLevar a las facturas las descripciones de las líneas de albarán"
        Me.ChDescripcionLineas.UseVisualStyleBackColor = False
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Location = New System.Drawing.Point(24, 395)
        Me.Label21.Name = "Label21"
        Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label21.Size = New System.Drawing.Size(192, 13)
        Me.Label21.TabIndex = 92
        Me.Label21.Text = "{} para tomar la serie del tipo de tercero"
        '
        'CoDelegacion
        '
        Me.CoDelegacion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoDelegacion.FormattingEnabled = True
        Me.CoDelegacion.Location = New System.Drawing.Point(86, 308)
        Me.CoDelegacion.Name = "CoDelegacion"
        Me.CoDelegacion.Size = New System.Drawing.Size(61, 21)
        Me.CoDelegacion.TabIndex = 91
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(22, 312)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(61, 13)
        Me.Label1.TabIndex = 90
        Me.Label1.Text = "Delegación"
        '
        'ChComprobarPreciosCero
        '
        Me.ChComprobarPreciosCero.AutoSize = True
        Me.ChComprobarPreciosCero.BackColor = System.Drawing.Color.Transparent
        Me.ChComprobarPreciosCero.Checked = True
        Me.ChComprobarPreciosCero.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChComprobarPreciosCero.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChComprobarPreciosCero.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChComprobarPreciosCero.Location = New System.Drawing.Point(347, 336)
        Me.ChComprobarPreciosCero.Name = "ChComprobarPreciosCero"
        Me.ChComprobarPreciosCero.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChComprobarPreciosCero.Size = New System.Drawing.Size(138, 17)
        Me.ChComprobarPreciosCero.TabIndex = 88
        Me.ChComprobarPreciosCero.Text = "Comprobar precios <> 0"
        Me.ChComprobarPreciosCero.UseVisualStyleBackColor = False
        '
        'CoFechaFra
        '
        Me.CoFechaFra.FormattingEnabled = True
        Me.CoFechaFra.Location = New System.Drawing.Point(86, 355)
        Me.CoFechaFra.Name = "CoFechaFra"
        Me.CoFechaFra.Size = New System.Drawing.Size(145, 21)
        Me.CoFechaFra.TabIndex = 87
        '
        'ChDirCentro
        '
        Me.ChDirCentro.AutoSize = True
        Me.ChDirCentro.BackColor = System.Drawing.Color.Transparent
        Me.ChDirCentro.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChDirCentro.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChDirCentro.Location = New System.Drawing.Point(347, 186)
        Me.ChDirCentro.Name = "ChDirCentro"
        Me.ChDirCentro.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChDirCentro.Size = New System.Drawing.Size(121, 17)
        Me.ChDirCentro.TabIndex = 86
        Me.ChDirCentro.Text = "Dirección del centro"
        Me.ChDirCentro.UseVisualStyleBackColor = False
        '
        'TCampo
        '
        Me.TCampo.AcceptsReturn = True
        Me.TCampo.BackColor = System.Drawing.SystemColors.Window
        Me.TCampo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TCampo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TCampo.Location = New System.Drawing.Point(516, 357)
        Me.TCampo.MaxLength = 0
        Me.TCampo.Name = "TCampo"
        Me.TCampo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TCampo.Size = New System.Drawing.Size(102, 20)
        Me.TCampo.TabIndex = 82
        Me.TCampo.Text = "EDI_DESADV"
        Me.TCampo.Visible = False
        '
        'FrT
        '
        Me.FrT.BackColor = System.Drawing.Color.Transparent
        Me.FrT.Controls.Add(Me.OObs_1)
        Me.FrT.Controls.Add(Me.OObs_0)
        Me.FrT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FrT.Location = New System.Drawing.Point(403, 278)
        Me.FrT.Name = "FrT"
        Me.FrT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrT.Size = New System.Drawing.Size(120, 40)
        Me.FrT.TabIndex = 85
        Me.FrT.TabStop = False
        '
        'OObs_1
        '
        Me.OObs_1.AutoSize = True
        Me.OObs_1.BackColor = System.Drawing.Color.Transparent
        Me.OObs_1.Checked = True
        Me.OObs_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.OObs_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OObs_1.Location = New System.Drawing.Point(66, 14)
        Me.OObs_1.Name = "OObs_1"
        Me.OObs_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OObs_1.Size = New System.Drawing.Size(48, 17)
        Me.OObs_1.TabIndex = 63
        Me.OObs_1.TabStop = True
        Me.OObs_1.Text = "Neto"
        Me.OObs_1.UseVisualStyleBackColor = False
        '
        'OObs_0
        '
        Me.OObs_0.AutoSize = True
        Me.OObs_0.BackColor = System.Drawing.Color.Transparent
        Me.OObs_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.OObs_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OObs_0.Location = New System.Drawing.Point(7, 14)
        Me.OObs_0.Name = "OObs_0"
        Me.OObs_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OObs_0.Size = New System.Drawing.Size(50, 17)
        Me.OObs_0.TabIndex = 62
        Me.OObs_0.TabStop = True
        Me.OObs_0.Text = "Bruto"
        Me.OObs_0.UseVisualStyleBackColor = False
        '
        'ChObsImp
        '
        Me.ChObsImp.AutoSize = True
        Me.ChObsImp.BackColor = System.Drawing.Color.Transparent
        Me.ChObsImp.Checked = True
        Me.ChObsImp.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChObsImp.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChObsImp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChObsImp.Location = New System.Drawing.Point(347, 255)
        Me.ChObsImp.Name = "ChObsImp"
        Me.ChObsImp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChObsImp.Size = New System.Drawing.Size(191, 17)
        Me.ChObsImp.TabIndex = 84
        Me.ChObsImp.Text = "Total albarán en las observaciones"
        Me.ChObsImp.UseVisualStyleBackColor = False
        '
        'ChKg
        '
        Me.ChKg.AutoSize = True
        Me.ChKg.BackColor = System.Drawing.Color.Transparent
        Me.ChKg.Checked = True
        Me.ChKg.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChKg.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChKg.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChKg.Location = New System.Drawing.Point(347, 232)
        Me.ChKg.Name = "ChKg"
        Me.ChKg.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChKg.Size = New System.Drawing.Size(150, 17)
        Me.ChKg.TabIndex = 83
        Me.ChKg.Text = "Quitar líneas sin UD ni KG"
        Me.ChKg.UseVisualStyleBackColor = False
        '
        'ChComprobarCampo
        '
        Me.ChComprobarCampo.AutoSize = True
        Me.ChComprobarCampo.BackColor = System.Drawing.Color.Transparent
        Me.ChComprobarCampo.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChComprobarCampo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChComprobarCampo.Location = New System.Drawing.Point(347, 359)
        Me.ChComprobarCampo.Name = "ChComprobarCampo"
        Me.ChComprobarCampo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChComprobarCampo.Size = New System.Drawing.Size(163, 17)
        Me.ChComprobarCampo.TabIndex = 81
        Me.ChComprobarCampo.Text = "Comprobar campo obligatorio"
        Me.ChComprobarCampo.UseVisualStyleBackColor = False
        '
        'ChImprimir
        '
        Me.ChImprimir.AutoSize = True
        Me.ChImprimir.BackColor = System.Drawing.Color.Transparent
        Me.ChImprimir.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChImprimir.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChImprimir.Location = New System.Drawing.Point(347, 209)
        Me.ChImprimir.Name = "ChImprimir"
        Me.ChImprimir.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChImprimir.Size = New System.Drawing.Size(92, 17)
        Me.ChImprimir.TabIndex = 80
        Me.ChImprimir.Text = "Imprimir FRAS"
        Me.ChImprimir.UseVisualStyleBackColor = False
        '
        'FrFecha
        '
        Me.FrFecha.BackColor = System.Drawing.Color.Transparent
        Me.FrFecha.Controls.Add(Me.OFecha_1)
        Me.FrFecha.Controls.Add(Me.OFecha_0)
        Me.FrFecha.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FrFecha.Location = New System.Drawing.Point(153, 225)
        Me.FrFecha.Name = "FrFecha"
        Me.FrFecha.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrFecha.Size = New System.Drawing.Size(128, 54)
        Me.FrFecha.TabIndex = 79
        Me.FrFecha.TabStop = False
        '
        'OFecha_1
        '
        Me.OFecha_1.AutoSize = True
        Me.OFecha_1.BackColor = System.Drawing.Color.Transparent
        Me.OFecha_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.OFecha_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OFecha_1.Location = New System.Drawing.Point(8, 31)
        Me.OFecha_1.Name = "OFecha_1"
        Me.OFecha_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OFecha_1.Size = New System.Drawing.Size(99, 17)
        Me.OFecha_1.TabIndex = 71
        Me.OFecha_1.TabStop = True
        Me.OFecha_1.Text = "Fecha de cierre"
        Me.OFecha_1.UseVisualStyleBackColor = False
        '
        'OFecha_0
        '
        Me.OFecha_0.AutoSize = True
        Me.OFecha_0.BackColor = System.Drawing.Color.Transparent
        Me.OFecha_0.Checked = True
        Me.OFecha_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.OFecha_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OFecha_0.Location = New System.Drawing.Point(8, 12)
        Me.OFecha_0.Name = "OFecha_0"
        Me.OFecha_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OFecha_0.Size = New System.Drawing.Size(109, 17)
        Me.OFecha_0.TabIndex = 70
        Me.OFecha_0.TabStop = True
        Me.OFecha_0.Text = "Fecha de entrega"
        Me.OFecha_0.UseVisualStyleBackColor = False
        '
        'ChRefPedido
        '
        Me.ChRefPedido.AutoSize = True
        Me.ChRefPedido.BackColor = System.Drawing.Color.Transparent
        Me.ChRefPedido.Checked = True
        Me.ChRefPedido.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChRefPedido.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChRefPedido.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChRefPedido.Location = New System.Drawing.Point(10, 186)
        Me.ChRefPedido.Name = "ChRefPedido"
        Me.ChRefPedido.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChRefPedido.Size = New System.Drawing.Size(203, 17)
        Me.ChRefPedido.TabIndex = 78
        Me.ChRefPedido.Text = "Poner referencia nº pedido del cliente"
        Me.ChRefPedido.UseVisualStyleBackColor = False
        '
        'ChFechaEntrega
        '
        Me.ChFechaEntrega.AutoSize = True
        Me.ChFechaEntrega.BackColor = System.Drawing.Color.Transparent
        Me.ChFechaEntrega.Checked = True
        Me.ChFechaEntrega.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChFechaEntrega.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChFechaEntrega.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChFechaEntrega.Location = New System.Drawing.Point(10, 234)
        Me.ChFechaEntrega.Name = "ChFechaEntrega"
        Me.ChFechaEntrega.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChFechaEntrega.Size = New System.Drawing.Size(137, 17)
        Me.ChFechaEntrega.TabIndex = 77
        Me.ChFechaEntrega.Text = "Poner fecha de albarán"
        Me.ChFechaEntrega.UseVisualStyleBackColor = False
        '
        'ChRefCliente
        '
        Me.ChRefCliente.AutoSize = True
        Me.ChRefCliente.BackColor = System.Drawing.Color.Transparent
        Me.ChRefCliente.Checked = True
        Me.ChRefCliente.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChRefCliente.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChRefCliente.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChRefCliente.Location = New System.Drawing.Point(10, 203)
        Me.ChRefCliente.Name = "ChRefCliente"
        Me.ChRefCliente.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChRefCliente.Size = New System.Drawing.Size(218, 17)
        Me.ChRefCliente.TabIndex = 76
        Me.ChRefCliente.Text = "Poner referencia nº recepción del cliente"
        Me.ChRefCliente.UseVisualStyleBackColor = False
        '
        'BFechaFra
        '
        Me.BFechaFra.BackColor = System.Drawing.SystemColors.Control
        Me.BFechaFra.Cursor = System.Windows.Forms.Cursors.Default
        Me.BFechaFra.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFechaFra.Location = New System.Drawing.Point(237, 355)
        Me.BFechaFra.Name = "BFechaFra"
        Me.BFechaFra.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BFechaFra.Size = New System.Drawing.Size(33, 21)
        Me.BFechaFra.TabIndex = 75
        Me.BFechaFra.Text = "..."
        Me.BFechaFra.UseVisualStyleBackColor = False
        '
        'TSerie
        '
        Me.TSerie.AcceptsReturn = True
        Me.TSerie.BackColor = System.Drawing.SystemColors.Window
        Me.TSerie.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TSerie.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TSerie.Location = New System.Drawing.Point(86, 332)
        Me.TSerie.MaxLength = 2
        Me.TSerie.Name = "TSerie"
        Me.TSerie.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TSerie.Size = New System.Drawing.Size(61, 20)
        Me.TSerie.TabIndex = 71
        '
        'FrCliente
        '
        Me.FrCliente.BackColor = System.Drawing.Color.Transparent
        Me.FrCliente.Controls.Add(Me.OClienteFicha)
        Me.FrCliente.Controls.Add(Me.OCliente_3)
        Me.FrCliente.Controls.Add(Me.LCentro)
        Me.FrCliente.Controls.Add(Me.ChCentroDado)
        Me.FrCliente.Controls.Add(Me.OCliente_2)
        Me.FrCliente.Controls.Add(Me.TCentro)
        Me.FrCliente.Controls.Add(Me.OCliente_1)
        Me.FrCliente.Controls.Add(Me.OCliente_0)
        Me.FrCliente.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FrCliente.Location = New System.Drawing.Point(284, 6)
        Me.FrCliente.Name = "FrCliente"
        Me.FrCliente.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrCliente.Size = New System.Drawing.Size(261, 152)
        Me.FrCliente.TabIndex = 70
        Me.FrCliente.TabStop = False
        '
        'OClienteFicha
        '
        Me.OClienteFicha.AutoSize = True
        Me.OClienteFicha.BackColor = System.Drawing.Color.Transparent
        Me.OClienteFicha.Checked = True
        Me.OClienteFicha.Cursor = System.Windows.Forms.Cursors.Default
        Me.OClienteFicha.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OClienteFicha.Location = New System.Drawing.Point(4, 12)
        Me.OClienteFicha.Name = "OClienteFicha"
        Me.OClienteFicha.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OClienteFicha.Size = New System.Drawing.Size(131, 17)
        Me.OClienteFicha.TabIndex = 75
        Me.OClienteFicha.TabStop = True
        Me.OClienteFicha.Text = "Según ficha de cliente"
        Me.OClienteFicha.UseVisualStyleBackColor = False
        '
        'OCliente_3
        '
        Me.OCliente_3.AutoSize = True
        Me.OCliente_3.BackColor = System.Drawing.Color.Transparent
        Me.OCliente_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.OCliente_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OCliente_3.Location = New System.Drawing.Point(4, 58)
        Me.OCliente_3.Name = "OCliente_3"
        Me.OCliente_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OCliente_3.Size = New System.Drawing.Size(202, 17)
        Me.OCliente_3.TabIndex = 74
        Me.OCliente_3.Text = "Una FRA por cada número de pedido"
        Me.OCliente_3.UseVisualStyleBackColor = False
        '
        'LCentro
        '
        Me.LCentro.AutoSize = True
        Me.LCentro.BackColor = System.Drawing.Color.Transparent
        Me.LCentro.Cursor = System.Windows.Forms.Cursors.Default
        Me.LCentro.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LCentro.Location = New System.Drawing.Point(87, 130)
        Me.LCentro.Name = "LCentro"
        Me.LCentro.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LCentro.Size = New System.Drawing.Size(38, 13)
        Me.LCentro.TabIndex = 73
        Me.LCentro.Text = "Centro"
        '
        'ChCentroDado
        '
        Me.ChCentroDado.AutoSize = True
        Me.ChCentroDado.BackColor = System.Drawing.Color.Transparent
        Me.ChCentroDado.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChCentroDado.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChCentroDado.Location = New System.Drawing.Point(173, 104)
        Me.ChCentroDado.Name = "ChCentroDado"
        Me.ChCentroDado.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChCentroDado.Size = New System.Drawing.Size(84, 17)
        Me.ChCentroDado.TabIndex = 52
        Me.ChCentroDado.Text = "Centro dado"
        Me.ChCentroDado.UseVisualStyleBackColor = False
        Me.ChCentroDado.Visible = False
        '
        'OCliente_2
        '
        Me.OCliente_2.AutoSize = True
        Me.OCliente_2.BackColor = System.Drawing.Color.Transparent
        Me.OCliente_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.OCliente_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OCliente_2.Location = New System.Drawing.Point(4, 104)
        Me.OCliente_2.Name = "OCliente_2"
        Me.OCliente_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OCliente_2.Size = New System.Drawing.Size(167, 17)
        Me.OCliente_2.TabIndex = 50
        Me.OCliente_2.Text = "Una FRA por cada ALBARAN"
        Me.OCliente_2.UseVisualStyleBackColor = False
        '
        'TCentro
        '
        Me.TCentro.AcceptsReturn = True
        Me.TCentro.BackColor = System.Drawing.SystemColors.Window
        Me.TCentro.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TCentro.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TCentro.Location = New System.Drawing.Point(126, 127)
        Me.TCentro.MaxLength = 2
        Me.TCentro.Name = "TCentro"
        Me.TCentro.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TCentro.Size = New System.Drawing.Size(45, 20)
        Me.TCentro.TabIndex = 36
        '
        'OCliente_1
        '
        Me.OCliente_1.AutoSize = True
        Me.OCliente_1.BackColor = System.Drawing.Color.Transparent
        Me.OCliente_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.OCliente_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OCliente_1.Location = New System.Drawing.Point(4, 80)
        Me.OCliente_1.Name = "OCliente_1"
        Me.OCliente_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OCliente_1.Size = New System.Drawing.Size(213, 17)
        Me.OCliente_1.TabIndex = 7
        Me.OCliente_1.Text = "Una FRA por cada CENTRO del cliente"
        Me.OCliente_1.UseVisualStyleBackColor = False
        '
        'OCliente_0
        '
        Me.OCliente_0.AutoSize = True
        Me.OCliente_0.BackColor = System.Drawing.Color.Transparent
        Me.OCliente_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.OCliente_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OCliente_0.Location = New System.Drawing.Point(4, 35)
        Me.OCliente_0.Name = "OCliente_0"
        Me.OCliente_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OCliente_0.Size = New System.Drawing.Size(135, 17)
        Me.OCliente_0.TabIndex = 6
        Me.OCliente_0.Text = "Una FRA por CLIENTE"
        Me.OCliente_0.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(22, 358)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(61, 13)
        Me.Label4.TabIndex = 73
        Me.Label4.Text = "Fecha FRA"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(22, 335)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(31, 13)
        Me.Label3.TabIndex = 72
        Me.Label3.Text = "Serie"
        '
        'ChDetalles
        '
        Me.ChDetalles.AutoSize = True
        Me.ChDetalles.BackColor = System.Drawing.Color.Transparent
        Me.ChDetalles.Checked = True
        Me.ChDetalles.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChDetalles.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChDetalles.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChDetalles.Location = New System.Drawing.Point(10, 169)
        Me.ChDetalles.Name = "ChDetalles"
        Me.ChDetalles.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChDetalles.Size = New System.Drawing.Size(206, 17)
        Me.ChDetalles.TabIndex = 35
        Me.ChDetalles.Text = "Grabar líneas de albarán como detalle"
        Me.ChDetalles.UseVisualStyleBackColor = False
        '
        'FrLineas
        '
        Me.FrLineas.BackColor = System.Drawing.Color.Transparent
        Me.FrLineas.Controls.Add(Me.OLineas_3)
        Me.FrLineas.Controls.Add(Me.ChRefAlbaran)
        Me.FrLineas.Controls.Add(Me.OLineas_2)
        Me.FrLineas.Controls.Add(Me.OLineas_1)
        Me.FrLineas.Controls.Add(Me.OLineas_0)
        Me.FrLineas.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FrLineas.Location = New System.Drawing.Point(6, 6)
        Me.FrLineas.Name = "FrLineas"
        Me.FrLineas.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrLineas.Size = New System.Drawing.Size(272, 152)
        Me.FrLineas.TabIndex = 2
        Me.FrLineas.TabStop = False
        '
        'OLineas_3
        '
        Me.OLineas_3.AutoSize = True
        Me.OLineas_3.BackColor = System.Drawing.Color.Transparent
        Me.OLineas_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.OLineas_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OLineas_3.Location = New System.Drawing.Point(4, 35)
        Me.OLineas_3.Name = "OLineas_3"
        Me.OLineas_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OLineas_3.Size = New System.Drawing.Size(150, 17)
        Me.OLineas_3.TabIndex = 53
        Me.OLineas_3.TabStop = True
        Me.OLineas_3.Text = "Una línea por cada centro"
        Me.OLineas_3.UseVisualStyleBackColor = False
        '
        'ChRefAlbaran
        '
        Me.ChRefAlbaran.AutoSize = True
        Me.ChRefAlbaran.BackColor = System.Drawing.Color.Transparent
        Me.ChRefAlbaran.Checked = True
        Me.ChRefAlbaran.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChRefAlbaran.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChRefAlbaran.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChRefAlbaran.Location = New System.Drawing.Point(218, 58)
        Me.ChRefAlbaran.Name = "ChRefAlbaran"
        Me.ChRefAlbaran.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChRefAlbaran.Size = New System.Drawing.Size(38, 17)
        Me.ChRefAlbaran.TabIndex = 43
        Me.ChRefAlbaran.Text = "Nº"
        Me.ChRefAlbaran.UseVisualStyleBackColor = False
        '
        'OLineas_2
        '
        Me.OLineas_2.AutoSize = True
        Me.OLineas_2.BackColor = System.Drawing.Color.Transparent
        Me.OLineas_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.OLineas_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OLineas_2.Location = New System.Drawing.Point(4, 81)
        Me.OLineas_2.Name = "OLineas_2"
        Me.OLineas_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OLineas_2.Size = New System.Drawing.Size(238, 17)
        Me.OLineas_2.TabIndex = 4
        Me.OLineas_2.TabStop = True
        Me.OLineas_2.Text = "Una línea por cada concepto, agrupándolos."
        Me.OLineas_2.UseVisualStyleBackColor = False
        Me.OLineas_2.Visible = False
        '
        'OLineas_1
        '
        Me.OLineas_1.AutoSize = True
        Me.OLineas_1.BackColor = System.Drawing.Color.Transparent
        Me.OLineas_1.Checked = True
        Me.OLineas_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.OLineas_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OLineas_1.Location = New System.Drawing.Point(4, 58)
        Me.OLineas_1.Name = "OLineas_1"
        Me.OLineas_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OLineas_1.Size = New System.Drawing.Size(197, 17)
        Me.OLineas_1.TabIndex = 3
        Me.OLineas_1.TabStop = True
        Me.OLineas_1.Text = "Una línea por cada línea de albarán"
        Me.OLineas_1.UseVisualStyleBackColor = False
        '
        'OLineas_0
        '
        Me.OLineas_0.AutoSize = True
        Me.OLineas_0.BackColor = System.Drawing.Color.Transparent
        Me.OLineas_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.OLineas_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OLineas_0.Location = New System.Drawing.Point(4, 12)
        Me.OLineas_0.Name = "OLineas_0"
        Me.OLineas_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OLineas_0.Size = New System.Drawing.Size(155, 17)
        Me.OLineas_0.TabIndex = 2
        Me.OLineas_0.TabStop = True
        Me.OLineas_0.Text = "Una línea por cada albarán"
        Me.OLineas_0.UseVisualStyleBackColor = False
        '
        'TabFiltro
        '
        Me.TabFiltro.Controls.Add(Me.FrMostrar)
        Me.TabFiltro.Controls.Add(Me.FrOrden)
        Me.TabFiltro.Location = New System.Drawing.Point(4, 22)
        Me.TabFiltro.Name = "TabFiltro"
        Me.TabFiltro.Padding = New System.Windows.Forms.Padding(3)
        Me.TabFiltro.Size = New System.Drawing.Size(760, 489)
        Me.TabFiltro.TabIndex = 0
        Me.TabFiltro.Text = "Filtro albaranes a facturar"
        Me.TabFiltro.UseVisualStyleBackColor = True
        '
        'FrMostrar
        '
        Me.FrMostrar.BackColor = System.Drawing.Color.Transparent
        Me.FrMostrar.Controls.Add(Me.TSerieAlb)
        Me.FrMostrar.Controls.Add(Me.Label20)
        Me.FrMostrar.Controls.Add(Me.BAgencia)
        Me.FrMostrar.Controls.Add(Me.TAgencia)
        Me.FrMostrar.Controls.Add(Me.Label19)
        Me.FrMostrar.Controls.Add(Me.CoAbonos)
        Me.FrMostrar.Controls.Add(Me.Label18)
        Me.FrMostrar.Controls.Add(Me.CoEsPe)
        Me.FrMostrar.Controls.Add(Me.Label17)
        Me.FrMostrar.Controls.Add(Me.TNPedido)
        Me.FrMostrar.Controls.Add(Me.Label16)
        Me.FrMostrar.Controls.Add(Me.CoRectificativas)
        Me.FrMostrar.Controls.Add(Me.Label15)
        Me.FrMostrar.Controls.Add(Me.ChConformados)
        Me.FrMostrar.Controls.Add(Me.BAgente)
        Me.FrMostrar.Controls.Add(Me.TAgente)
        Me.FrMostrar.Controls.Add(Me.Label14)
        Me.FrMostrar.Controls.Add(Me.BDivisa)
        Me.FrMostrar.Controls.Add(Me.Label11)
        Me.FrMostrar.Controls.Add(Me.Label10)
        Me.FrMostrar.Controls.Add(Me.TFechaConf_1)
        Me.FrMostrar.Controls.Add(Me.TFechaConf_0)
        Me.FrMostrar.Controls.Add(Me.TDivisa)
        Me.FrMostrar.Controls.Add(Me.BTipoTercero)
        Me.FrMostrar.Controls.Add(Me.BTipoFact)
        Me.FrMostrar.Controls.Add(Me.TTipoTercero)
        Me.FrMostrar.Controls.Add(Me.TTipoFact)
        Me.FrMostrar.Controls.Add(Me.TFechaEntrega)
        Me.FrMostrar.Controls.Add(Me.BFechaEntrega)
        Me.FrMostrar.Controls.Add(Me.BCliente)
        Me.FrMostrar.Controls.Add(Me.TCliente)
        Me.FrMostrar.Controls.Add(Me.Label9)
        Me.FrMostrar.Controls.Add(Me.Label8)
        Me.FrMostrar.Controls.Add(Me.Label5)
        Me.FrMostrar.Controls.Add(Me.Label7)
        Me.FrMostrar.Controls.Add(Me.Label6)
        Me.FrMostrar.Controls.Add(Me.Label2)
        Me.FrMostrar.ForeColor = System.Drawing.SystemColors.Highlight
        Me.FrMostrar.Location = New System.Drawing.Point(19, 17)
        Me.FrMostrar.Name = "FrMostrar"
        Me.FrMostrar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrMostrar.Size = New System.Drawing.Size(355, 448)
        Me.FrMostrar.TabIndex = 15
        Me.FrMostrar.TabStop = False
        Me.FrMostrar.Text = "MOSTRAR:"
        '
        'TSerieAlb
        '
        Me.TSerieAlb.AcceptsReturn = True
        Me.TSerieAlb.BackColor = System.Drawing.SystemColors.Window
        Me.TSerieAlb.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TSerieAlb.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TSerieAlb.Location = New System.Drawing.Point(101, 198)
        Me.TSerieAlb.MaxLength = 0
        Me.TSerieAlb.Name = "TSerieAlb"
        Me.TSerieAlb.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TSerieAlb.Size = New System.Drawing.Size(122, 20)
        Me.TSerieAlb.TabIndex = 76
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(4, 201)
        Me.Label20.Name = "Label20"
        Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label20.Size = New System.Drawing.Size(84, 13)
        Me.Label20.TabIndex = 85
        Me.Label20.Text = "Serie de albarán"
        '
        'BAgencia
        '
        Me.BAgencia.BackColor = System.Drawing.SystemColors.Control
        Me.BAgencia.Cursor = System.Windows.Forms.Cursors.Default
        Me.BAgencia.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BAgencia.Location = New System.Drawing.Point(190, 147)
        Me.BAgencia.Name = "BAgencia"
        Me.BAgencia.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BAgencia.Size = New System.Drawing.Size(33, 21)
        Me.BAgencia.TabIndex = 83
        Me.BAgencia.Text = "..."
        Me.BAgencia.UseVisualStyleBackColor = False
        Me.BAgencia.Visible = False
        '
        'TAgencia
        '
        Me.TAgencia.AcceptsReturn = True
        Me.TAgencia.BackColor = System.Drawing.SystemColors.Window
        Me.TAgencia.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TAgencia.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TAgencia.Location = New System.Drawing.Point(101, 148)
        Me.TAgencia.MaxLength = 0
        Me.TAgencia.Name = "TAgencia"
        Me.TAgencia.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TAgencia.Size = New System.Drawing.Size(87, 20)
        Me.TAgencia.TabIndex = 81
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(4, 151)
        Me.Label19.Name = "Label19"
        Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label19.Size = New System.Drawing.Size(46, 13)
        Me.Label19.TabIndex = 82
        Me.Label19.Text = "Agencia"
        '
        'CoAbonos
        '
        Me.CoAbonos.BackColor = System.Drawing.SystemColors.Window
        Me.CoAbonos.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoAbonos.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoAbonos.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoAbonos.Location = New System.Drawing.Point(83, 365)
        Me.CoAbonos.Name = "CoAbonos"
        Me.CoAbonos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoAbonos.Size = New System.Drawing.Size(266, 21)
        Me.CoAbonos.TabIndex = 80
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(10, 368)
        Me.Label18.Name = "Label18"
        Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label18.Size = New System.Drawing.Size(68, 13)
        Me.Label18.TabIndex = 79
        Me.Label18.Text = "Fras/Abonos"
        '
        'CoEsPe
        '
        Me.CoEsPe.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoEsPe.FormattingEnabled = True
        Me.CoEsPe.Location = New System.Drawing.Point(115, 224)
        Me.CoEsPe.Name = "CoEsPe"
        Me.CoEsPe.Size = New System.Drawing.Size(100, 21)
        Me.CoEsPe.TabIndex = 78
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(6, 227)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label17.Size = New System.Drawing.Size(103, 13)
        Me.Label17.TabIndex = 77
        Me.Label17.Text = "Albaranes marcados"
        '
        'TNPedido
        '
        Me.TNPedido.AcceptsReturn = True
        Me.TNPedido.BackColor = System.Drawing.SystemColors.Window
        Me.TNPedido.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TNPedido.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TNPedido.Location = New System.Drawing.Point(101, 176)
        Me.TNPedido.MaxLength = 0
        Me.TNPedido.Name = "TNPedido"
        Me.TNPedido.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TNPedido.Size = New System.Drawing.Size(122, 20)
        Me.TNPedido.TabIndex = 75
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(4, 179)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(54, 13)
        Me.Label16.TabIndex = 76
        Me.Label16.Text = "Nº pedido"
        '
        'CoRectificativas
        '
        Me.CoRectificativas.BackColor = System.Drawing.SystemColors.Window
        Me.CoRectificativas.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoRectificativas.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoRectificativas.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoRectificativas.Location = New System.Drawing.Point(83, 322)
        Me.CoRectificativas.Name = "CoRectificativas"
        Me.CoRectificativas.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoRectificativas.Size = New System.Drawing.Size(266, 21)
        Me.CoRectificativas.TabIndex = 73
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(6, 325)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(71, 13)
        Me.Label15.TabIndex = 74
        Me.Label15.Text = "Rectificativas"
        '
        'ChConformados
        '
        Me.ChConformados.AutoSize = True
        Me.ChConformados.BackColor = System.Drawing.Color.Transparent
        Me.ChConformados.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChConformados.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChConformados.Location = New System.Drawing.Point(7, 253)
        Me.ChConformados.Name = "ChConformados"
        Me.ChConformados.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChConformados.Size = New System.Drawing.Size(160, 17)
        Me.ChConformados.TabIndex = 72
        Me.ChConformados.Text = "Sólo albaranes conformados"
        Me.ChConformados.UseVisualStyleBackColor = False
        '
        'BAgente
        '
        Me.BAgente.BackColor = System.Drawing.SystemColors.Control
        Me.BAgente.Cursor = System.Windows.Forms.Cursors.Default
        Me.BAgente.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BAgente.Location = New System.Drawing.Point(190, 125)
        Me.BAgente.Name = "BAgente"
        Me.BAgente.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BAgente.Size = New System.Drawing.Size(33, 21)
        Me.BAgente.TabIndex = 70
        Me.BAgente.Text = "..."
        Me.BAgente.UseVisualStyleBackColor = False
        '
        'TAgente
        '
        Me.TAgente.AcceptsReturn = True
        Me.TAgente.BackColor = System.Drawing.SystemColors.Window
        Me.TAgente.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TAgente.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TAgente.Location = New System.Drawing.Point(101, 126)
        Me.TAgente.MaxLength = 0
        Me.TAgente.Name = "TAgente"
        Me.TAgente.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TAgente.Size = New System.Drawing.Size(87, 20)
        Me.TAgente.TabIndex = 68
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(4, 129)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(41, 13)
        Me.Label14.TabIndex = 69
        Me.Label14.Text = "Agente"
        '
        'BDivisa
        '
        Me.BDivisa.BackColor = System.Drawing.SystemColors.Control
        Me.BDivisa.Cursor = System.Windows.Forms.Cursors.Default
        Me.BDivisa.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BDivisa.Location = New System.Drawing.Point(190, 103)
        Me.BDivisa.Name = "BDivisa"
        Me.BDivisa.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BDivisa.Size = New System.Drawing.Size(33, 21)
        Me.BDivisa.TabIndex = 67
        Me.BDivisa.Text = "..."
        Me.BDivisa.UseVisualStyleBackColor = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(237, 279)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(35, 13)
        Me.Label11.TabIndex = 66
        Me.Label11.Text = "Hasta"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(119, 279)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(38, 13)
        Me.Label10.TabIndex = 65
        Me.Label10.Text = "Desde"
        '
        'TFechaConf_1
        '
        Me.TFechaConf_1.AcceptsReturn = True
        Me.TFechaConf_1.BackColor = System.Drawing.SystemColors.Window
        Me.TFechaConf_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFechaConf_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFechaConf_1.Location = New System.Drawing.Point(277, 276)
        Me.TFechaConf_1.MaxLength = 0
        Me.TFechaConf_1.Name = "TFechaConf_1"
        Me.TFechaConf_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFechaConf_1.Size = New System.Drawing.Size(72, 20)
        Me.TFechaConf_1.TabIndex = 64
        '
        'TFechaConf_0
        '
        Me.TFechaConf_0.AcceptsReturn = True
        Me.TFechaConf_0.BackColor = System.Drawing.SystemColors.Window
        Me.TFechaConf_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFechaConf_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFechaConf_0.Location = New System.Drawing.Point(163, 276)
        Me.TFechaConf_0.MaxLength = 0
        Me.TFechaConf_0.Name = "TFechaConf_0"
        Me.TFechaConf_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFechaConf_0.Size = New System.Drawing.Size(74, 20)
        Me.TFechaConf_0.TabIndex = 58
        '
        'TDivisa
        '
        Me.TDivisa.AcceptsReturn = True
        Me.TDivisa.BackColor = System.Drawing.SystemColors.Window
        Me.TDivisa.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDivisa.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDivisa.Location = New System.Drawing.Point(101, 104)
        Me.TDivisa.MaxLength = 0
        Me.TDivisa.Name = "TDivisa"
        Me.TDivisa.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TDivisa.Size = New System.Drawing.Size(87, 20)
        Me.TDivisa.TabIndex = 54
        '
        'BTipoTercero
        '
        Me.BTipoTercero.BackColor = System.Drawing.SystemColors.Control
        Me.BTipoTercero.Cursor = System.Windows.Forms.Cursors.Default
        Me.BTipoTercero.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BTipoTercero.Location = New System.Drawing.Point(190, 16)
        Me.BTipoTercero.Name = "BTipoTercero"
        Me.BTipoTercero.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BTipoTercero.Size = New System.Drawing.Size(33, 21)
        Me.BTipoTercero.TabIndex = 42
        Me.BTipoTercero.Text = "..."
        Me.BTipoTercero.UseVisualStyleBackColor = False
        '
        'BTipoFact
        '
        Me.BTipoFact.BackColor = System.Drawing.SystemColors.Control
        Me.BTipoFact.Cursor = System.Windows.Forms.Cursors.Default
        Me.BTipoFact.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BTipoFact.Location = New System.Drawing.Point(190, 60)
        Me.BTipoFact.Name = "BTipoFact"
        Me.BTipoFact.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BTipoFact.Size = New System.Drawing.Size(33, 21)
        Me.BTipoFact.TabIndex = 41
        Me.BTipoFact.Text = "..."
        Me.BTipoFact.UseVisualStyleBackColor = False
        '
        'TTipoTercero
        '
        Me.TTipoTercero.AcceptsReturn = True
        Me.TTipoTercero.BackColor = System.Drawing.SystemColors.Window
        Me.TTipoTercero.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TTipoTercero.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TTipoTercero.Location = New System.Drawing.Point(101, 16)
        Me.TTipoTercero.MaxLength = 2
        Me.TTipoTercero.Name = "TTipoTercero"
        Me.TTipoTercero.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TTipoTercero.Size = New System.Drawing.Size(87, 20)
        Me.TTipoTercero.TabIndex = 39
        '
        'TTipoFact
        '
        Me.TTipoFact.AcceptsReturn = True
        Me.TTipoFact.BackColor = System.Drawing.SystemColors.Window
        Me.TTipoFact.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TTipoFact.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TTipoFact.Location = New System.Drawing.Point(101, 60)
        Me.TTipoFact.MaxLength = 0
        Me.TTipoFact.Name = "TTipoFact"
        Me.TTipoFact.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TTipoFact.Size = New System.Drawing.Size(87, 20)
        Me.TTipoFact.TabIndex = 37
        '
        'TFechaEntrega
        '
        Me.TFechaEntrega.AcceptsReturn = True
        Me.TFechaEntrega.BackColor = System.Drawing.SystemColors.Window
        Me.TFechaEntrega.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFechaEntrega.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFechaEntrega.Location = New System.Drawing.Point(101, 82)
        Me.TFechaEntrega.MaxLength = 0
        Me.TFechaEntrega.Name = "TFechaEntrega"
        Me.TFechaEntrega.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFechaEntrega.Size = New System.Drawing.Size(87, 20)
        Me.TFechaEntrega.TabIndex = 32
        '
        'BFechaEntrega
        '
        Me.BFechaEntrega.BackColor = System.Drawing.SystemColors.Control
        Me.BFechaEntrega.Cursor = System.Windows.Forms.Cursors.Default
        Me.BFechaEntrega.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFechaEntrega.Location = New System.Drawing.Point(190, 82)
        Me.BFechaEntrega.Name = "BFechaEntrega"
        Me.BFechaEntrega.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BFechaEntrega.Size = New System.Drawing.Size(33, 21)
        Me.BFechaEntrega.TabIndex = 31
        Me.BFechaEntrega.Text = "..."
        Me.BFechaEntrega.UseVisualStyleBackColor = False
        '
        'BCliente
        '
        Me.BCliente.BackColor = System.Drawing.SystemColors.Control
        Me.BCliente.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCliente.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCliente.Location = New System.Drawing.Point(190, 38)
        Me.BCliente.Name = "BCliente"
        Me.BCliente.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCliente.Size = New System.Drawing.Size(33, 21)
        Me.BCliente.TabIndex = 19
        Me.BCliente.Text = "..."
        Me.BCliente.UseVisualStyleBackColor = False
        '
        'TCliente
        '
        Me.TCliente.AcceptsReturn = True
        Me.TCliente.BackColor = System.Drawing.SystemColors.Window
        Me.TCliente.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TCliente.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TCliente.Location = New System.Drawing.Point(101, 38)
        Me.TCliente.MaxLength = 0
        Me.TCliente.Name = "TCliente"
        Me.TCliente.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TCliente.Size = New System.Drawing.Size(87, 20)
        Me.TCliente.TabIndex = 18
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(6, 279)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(107, 13)
        Me.Label9.TabIndex = 59
        Me.Label9.Text = "Fecha conformación:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(4, 107)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(36, 13)
        Me.Label8.TabIndex = 55
        Me.Label8.Text = "Divisa"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(4, 19)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(77, 13)
        Me.Label5.TabIndex = 40
        Me.Label5.Text = "Tipo de cliente"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(4, 63)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(84, 13)
        Me.Label7.TabIndex = 38
        Me.Label7.Text = "Tipo facturación"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(4, 85)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(91, 13)
        Me.Label6.TabIndex = 33
        Me.Label6.Text = "Fecha entrega <="
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(6, 41)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(44, 13)
        Me.Label2.TabIndex = 17
        Me.Label2.Text = "Clientes"
        '
        'FrOrden
        '
        Me.FrOrden.BackColor = System.Drawing.Color.Transparent
        Me.FrOrden.Controls.Add(Me.OOrden_4)
        Me.FrOrden.Controls.Add(Me.OOrden_3)
        Me.FrOrden.Controls.Add(Me.OOrden_2)
        Me.FrOrden.Controls.Add(Me.OOrden_1)
        Me.FrOrden.Controls.Add(Me.OOrden_0)
        Me.FrOrden.ForeColor = System.Drawing.SystemColors.Highlight
        Me.FrOrden.Location = New System.Drawing.Point(380, 17)
        Me.FrOrden.Name = "FrOrden"
        Me.FrOrden.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrOrden.Size = New System.Drawing.Size(123, 169)
        Me.FrOrden.TabIndex = 20
        Me.FrOrden.TabStop = False
        Me.FrOrden.Text = "Orden"
        '
        'OOrden_4
        '
        Me.OOrden_4.AutoSize = True
        Me.OOrden_4.BackColor = System.Drawing.Color.Transparent
        Me.OOrden_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.OOrden_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OOrden_4.Location = New System.Drawing.Point(6, 97)
        Me.OOrden_4.Name = "OOrden_4"
        Me.OOrden_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OOrden_4.Size = New System.Drawing.Size(87, 17)
        Me.OOrden_4.TabIndex = 25
        Me.OOrden_4.TabStop = True
        Me.OOrden_4.Text = "Nº de pedido"
        Me.OOrden_4.UseVisualStyleBackColor = False
        '
        'OOrden_3
        '
        Me.OOrden_3.AutoSize = True
        Me.OOrden_3.BackColor = System.Drawing.Color.Transparent
        Me.OOrden_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.OOrden_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OOrden_3.Location = New System.Drawing.Point(6, 74)
        Me.OOrden_3.Name = "OOrden_3"
        Me.OOrden_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OOrden_3.Size = New System.Drawing.Size(84, 17)
        Me.OOrden_3.TabIndex = 24
        Me.OOrden_3.TabStop = True
        Me.OOrden_3.Text = "Fecha cierre"
        Me.OOrden_3.UseVisualStyleBackColor = False
        '
        'OOrden_2
        '
        Me.OOrden_2.AutoSize = True
        Me.OOrden_2.BackColor = System.Drawing.Color.Transparent
        Me.OOrden_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.OOrden_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OOrden_2.Location = New System.Drawing.Point(6, 54)
        Me.OOrden_2.Name = "OOrden_2"
        Me.OOrden_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OOrden_2.Size = New System.Drawing.Size(94, 17)
        Me.OOrden_2.TabIndex = 23
        Me.OOrden_2.TabStop = True
        Me.OOrden_2.Text = "Fecha entrega"
        Me.OOrden_2.UseVisualStyleBackColor = False
        '
        'OOrden_1
        '
        Me.OOrden_1.AutoSize = True
        Me.OOrden_1.BackColor = System.Drawing.Color.Transparent
        Me.OOrden_1.Checked = True
        Me.OOrden_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.OOrden_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OOrden_1.Location = New System.Drawing.Point(6, 35)
        Me.OOrden_1.Name = "OOrden_1"
        Me.OOrden_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OOrden_1.Size = New System.Drawing.Size(92, 17)
        Me.OOrden_1.TabIndex = 22
        Me.OOrden_1.TabStop = True
        Me.OOrden_1.Text = "Cliente/centro"
        Me.OOrden_1.UseVisualStyleBackColor = False
        '
        'OOrden_0
        '
        Me.OOrden_0.AutoSize = True
        Me.OOrden_0.BackColor = System.Drawing.Color.Transparent
        Me.OOrden_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.OOrden_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OOrden_0.Location = New System.Drawing.Point(6, 17)
        Me.OOrden_0.Name = "OOrden_0"
        Me.OOrden_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OOrden_0.Size = New System.Drawing.Size(61, 17)
        Me.OOrden_0.TabIndex = 21
        Me.OOrden_0.TabStop = True
        Me.OOrden_0.Text = "Albarán"
        Me.OOrden_0.UseVisualStyleBackColor = False
        '
        'TabLista
        '
        Me.TabLista.Controls.Add(Me.LCliente)
        Me.TabLista.Controls.Add(Me.BFacturar)
        Me.TabLista.Controls.Add(Me.LImporte_0)
        Me.TabLista.Controls.Add(Me.L_L_0)
        Me.TabLista.Controls.Add(Me.BFlecha_1)
        Me.TabLista.Controls.Add(Me.BFlecha_0)
        Me.TabLista.Controls.Add(Me.LALB)
        Me.TabLista.Controls.Add(Me.LDISP)
        Me.TabLista.Controls.Add(Me.Label13)
        Me.TabLista.Controls.Add(Me.Label12)
        Me.TabLista.Location = New System.Drawing.Point(4, 22)
        Me.TabLista.Name = "TabLista"
        Me.TabLista.Size = New System.Drawing.Size(760, 489)
        Me.TabLista.TabIndex = 2
        Me.TabLista.Text = "Albaranes a facturar"
        Me.TabLista.UseVisualStyleBackColor = True
        '
        'LCliente
        '
        Me.LCliente.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LCliente.BackColor = System.Drawing.SystemColors.Control
        Me.LCliente.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LCliente.Cursor = System.Windows.Forms.Cursors.Default
        Me.LCliente.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LCliente.Location = New System.Drawing.Point(57, 448)
        Me.LCliente.Name = "LCliente"
        Me.LCliente.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LCliente.Size = New System.Drawing.Size(81, 21)
        Me.LCliente.TabIndex = 57
        Me.LCliente.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'BFacturar
        '
        Me.BFacturar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BFacturar.BackColor = System.Drawing.SystemColors.Control
        Me.BFacturar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BFacturar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFacturar.Image = CType(resources.GetObject("BFacturar.Image"), System.Drawing.Image)
        Me.BFacturar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BFacturar.Location = New System.Drawing.Point(614, 439)
        Me.BFacturar.Name = "BFacturar"
        Me.BFacturar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BFacturar.Size = New System.Drawing.Size(135, 32)
        Me.BFacturar.TabIndex = 32
        Me.BFacturar.Text = "Facturar"
        Me.BFacturar.UseVisualStyleBackColor = False
        '
        'LImporte_0
        '
        Me.LImporte_0.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LImporte_0.BackColor = System.Drawing.SystemColors.Control
        Me.LImporte_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LImporte_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.LImporte_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LImporte_0.Location = New System.Drawing.Point(460, 448)
        Me.LImporte_0.Name = "LImporte_0"
        Me.LImporte_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LImporte_0.Size = New System.Drawing.Size(117, 21)
        Me.LImporte_0.TabIndex = 31
        Me.LImporte_0.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'L_L_0
        '
        Me.L_L_0.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.L_L_0.BackColor = System.Drawing.Color.Transparent
        Me.L_L_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.L_L_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.L_L_0.Location = New System.Drawing.Point(389, 452)
        Me.L_L_0.Name = "L_L_0"
        Me.L_L_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L_L_0.Size = New System.Drawing.Size(65, 17)
        Me.L_L_0.TabIndex = 30
        Me.L_L_0.Text = "Total EUR"
        '
        'BFlecha_1
        '
        Me.BFlecha_1.BackColor = System.Drawing.SystemColors.Control
        Me.BFlecha_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.BFlecha_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFlecha_1.Image = CType(resources.GetObject("BFlecha_1.Image"), System.Drawing.Image)
        Me.BFlecha_1.Location = New System.Drawing.Point(6, 211)
        Me.BFlecha_1.Name = "BFlecha_1"
        Me.BFlecha_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BFlecha_1.Size = New System.Drawing.Size(45, 37)
        Me.BFlecha_1.TabIndex = 17
        Me.BFlecha_1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BFlecha_1.UseVisualStyleBackColor = False
        '
        'BFlecha_0
        '
        Me.BFlecha_0.BackColor = System.Drawing.SystemColors.Control
        Me.BFlecha_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.BFlecha_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFlecha_0.Image = CType(resources.GetObject("BFlecha_0.Image"), System.Drawing.Image)
        Me.BFlecha_0.Location = New System.Drawing.Point(6, 155)
        Me.BFlecha_0.Name = "BFlecha_0"
        Me.BFlecha_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BFlecha_0.Size = New System.Drawing.Size(45, 37)
        Me.BFlecha_0.TabIndex = 16
        Me.BFlecha_0.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BFlecha_0.UseVisualStyleBackColor = False
        '
        'LALB
        '
        Me.LALB.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.LALB.BackColor = System.Drawing.SystemColors.Window
        Me.LALB.Cursor = System.Windows.Forms.Cursors.Default
        Me.LALB.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LALB.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LALB.HorizontalScrollbar = True
        Me.LALB.ItemHeight = 14
        Me.LALB.Location = New System.Drawing.Point(57, 211)
        Me.LALB.Name = "LALB"
        Me.LALB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LALB.ScrollAlwaysVisible = True
        Me.LALB.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.LALB.Size = New System.Drawing.Size(692, 214)
        Me.LALB.TabIndex = 15
        '
        'LDISP
        '
        Me.LDISP.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LDISP.BackColor = System.Drawing.SystemColors.Window
        Me.LDISP.Cursor = System.Windows.Forms.Cursors.Default
        Me.LDISP.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LDISP.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LDISP.HorizontalScrollbar = True
        Me.LDISP.ItemHeight = 14
        Me.LDISP.Location = New System.Drawing.Point(57, 20)
        Me.LDISP.Name = "LDISP"
        Me.LDISP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LDISP.ScrollAlwaysVisible = True
        Me.LDISP.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.LDISP.Size = New System.Drawing.Size(692, 172)
        Me.LDISP.TabIndex = 14
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(57, 198)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(105, 13)
        Me.Label13.TabIndex = 19
        Me.Label13.Text = "Albaranes a facturar:"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(54, 7)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(117, 13)
        Me.Label12.TabIndex = 18
        Me.Label12.Text = "Pendientes de facturar:"
        '
        'PanelTop
        '
        Me.PanelTop.Controls.Add(Me.ToolStrip1)
        Me.PanelTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelTop.Location = New System.Drawing.Point(0, 0)
        Me.PanelTop.Name = "PanelTop"
        Me.PanelTop.Size = New System.Drawing.Size(792, 29)
        Me.PanelTop.TabIndex = 1
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_RehacerLista, Me.ToolStripSeparator1, Me.TSB_Cerrar})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(792, 25)
        Me.ToolStrip1.TabIndex = 21
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'TSB_RehacerLista
        '
        Me.TSB_RehacerLista.Image = My.Resources.Imagenes.RehacerLista_16
        Me.TSB_RehacerLista.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_RehacerLista.Name = "TSB_RehacerLista"
        Me.TSB_RehacerLista.Size = New System.Drawing.Size(116, 22)
        Me.TSB_RehacerLista.Text = "(F5) Rehacer lista"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_Cerrar
        '
        Me.TSB_Cerrar.Image = My.Resources.Imagenes.Cerrar16
        Me.TSB_Cerrar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Cerrar.Name = "TSB_Cerrar"
        Me.TSB_Cerrar.Size = New System.Drawing.Size(59, 22)
        Me.TSB_Cerrar.Text = "&Cerrar"
        '
        'FAlbVAgruparEnFra
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(792, 562)
        Me.Controls.Add(Me.PanelTop)
        Me.Controls.Add(Me.TabC)
        Me.KeyPreview = True
        Me.Name = "FAlbVAgruparEnFra"
        Me.Text = "Agrupar albaranes en facturas"
        Me.TabC.ResumeLayout(False)
        Me.TabTipo.ResumeLayout(False)
        Me.TabTipo.PerformLayout()
        Me.FrT.ResumeLayout(False)
        Me.FrT.PerformLayout()
        Me.FrFecha.ResumeLayout(False)
        Me.FrFecha.PerformLayout()
        Me.FrCliente.ResumeLayout(False)
        Me.FrCliente.PerformLayout()
        Me.FrLineas.ResumeLayout(False)
        Me.FrLineas.PerformLayout()
        Me.TabFiltro.ResumeLayout(False)
        Me.FrMostrar.ResumeLayout(False)
        Me.FrMostrar.PerformLayout()
        Me.FrOrden.ResumeLayout(False)
        Me.FrOrden.PerformLayout()
        Me.TabLista.ResumeLayout(False)
        Me.TabLista.PerformLayout()
        Me.PanelTop.ResumeLayout(False)
        Me.PanelTop.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
