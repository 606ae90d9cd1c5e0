Namespace StrTrazabilidad
Partial Class FArticulosEditar
	Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FArticulosEditar))
        Me.TDato_43.MaxLength = 0
        Me.TDato_43.Name = "TDato_43"
        Me.TDato_43.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TDato_43.Size = New System.Drawing.Size(109, 20)
        Me.TDato_43.TabIndex = 110
        Me.TDato_43.Tag = "VALOR_SEGURO"
        Me.TDato_43.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.BackColor = System.Drawing.Color.Transparent
        Me.Label55.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label55.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label55.Location = New System.Drawing.Point(8, 41)
        Me.Label55.Name = "Label55"
        Me.Label55.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label55.Size = New System.Drawing.Size(79, 13)
        Me.Label55.TabIndex = 111
        Me.Label55.Text = "Código aduana"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.BackColor = System.Drawing.Color.Transparent
        Me.Label44.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label44.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label44.Location = New System.Drawing.Point(8, 20)
        Me.Label44.Name = "Label44"
        Me.Label44.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label44.Size = New System.Drawing.Size(92, 13)
        Me.Label44.TabIndex = 109
        Me.Label44.Text = "Valoración seguro"
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.BackColor = System.Drawing.Color.Transparent
        Me.Label70.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label70.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label70.Location = New System.Drawing.Point(35, 314)
        Me.Label70.Name = "Label70"
        Me.Label70.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label70.Size = New System.Drawing.Size(72, 13)
        Me.Label70.TabIndex = 178
        Me.Label70.Text = "Stock mínimo"
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.TabControlVentas)
        Me.TabPage7.Location = New System.Drawing.Point(4, 22)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Size = New System.Drawing.Size(756, 486)
        Me.TabPage7.TabIndex = 7
        Me.TabPage7.Text = "Ventas"
        Me.TabPage7.UseVisualStyleBackColor = True
        Me.TabPage7.Visible = False
        '
        'TabControlVentas
        '
        Me.TabControlVentas.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.TabControlVentas.Controls.Add(Me.TabPage4)
        Me.TabControlVentas.Controls.Add(Me.TabPage9)
        Me.TabControlVentas.Location = New System.Drawing.Point(3, 3)
        Me.TabControlVentas.Name = "TabControlVentas"
        Me.TabControlVentas.SelectedIndex = 0
        Me.TabControlVentas.Size = New System.Drawing.Size(750, 463)
        Me.TabControlVentas.TabIndex = 125
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.FrVentas)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(742, 437)
        Me.TabPage4.TabIndex = 0
        Me.TabPage4.Text = "Condiciones"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'FrVentas
        '
        Me.FrVentas.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.FrVentas.BackColor = System.Drawing.Color.Transparent
        Me.FrVentas.Controls.Add(Me.TArtMaquila)
        Me.FrVentas.Controls.Add(Me.Label145)
        Me.FrVentas.Controls.Add(Me.SL_TipoIvaVentas)
        Me.FrVentas.Controls.Add(Me.Label140)
        Me.FrVentas.Controls.Add(Me.Label139)
        Me.FrVentas.Controls.Add(Me.Label137)
        Me.FrVentas.Controls.Add(Me.TextBox23)
        Me.FrVentas.Controls.Add(Me.Label128)
        Me.FrVentas.Controls.Add(Me.GroupBox14)
        Me.FrVentas.Controls.Add(Me.Peso)
        Me.FrVentas.Controls.Add(Me.Label123)
        Me.FrVentas.Controls.Add(Me.TextBox15)
        Me.FrVentas.Controls.Add(Me.Label114)
        Me.FrVentas.Controls.Add(Me.TFamProve)
        Me.FrVentas.Controls.Add(Me.Label113)
        Me.FrVentas.Controls.Add(Me.ChPocketPc)
        Me.FrVentas.Controls.Add(Me.TTipoMP)
        Me.FrVentas.Controls.Add(Me.TUdExpedicion)
        Me.FrVentas.Controls.Add(Me.BUdExpedicion)
        Me.FrVentas.Controls.Add(Me.TDato_74)
        Me.FrVentas.Controls.Add(Me.TDato_69)
        Me.FrVentas.Controls.Add(Me.TDato_59)
        Me.FrVentas.Controls.Add(Me.TDato_56)
        Me.FrVentas.Controls.Add(Me.TDato_55)
        Me.FrVentas.Controls.Add(Me.TDato_51)
        Me.FrVentas.Controls.Add(Me.TDato_47)
        Me.FrVentas.Controls.Add(Me.TDato_46)
        Me.FrVentas.Controls.Add(Me.TDato_45)
        Me.FrVentas.Controls.Add(Me.TTipoTercero)
        Me.FrVentas.Controls.Add(Me.Label96)
        Me.FrVentas.Controls.Add(Me.Label95)
        Me.FrVentas.Controls.Add(Me.Label78)
        Me.FrVentas.Controls.Add(Me.Label73)
        Me.FrVentas.Controls.Add(Me.Label35)
        Me.FrVentas.Controls.Add(Me.Label42)
        Me.FrVentas.Controls.Add(Me.Label46)
        Me.FrVentas.Controls.Add(Me.Label47)
        Me.FrVentas.Controls.Add(Me.Label48)
        Me.FrVentas.Controls.Add(Me.Label54)
        Me.FrVentas.Controls.Add(Me.Label58)
        Me.FrVentas.Controls.Add(Me.Label59)
        Me.FrVentas.Controls.Add(Me.Label63)
        Me.FrVentas.Controls.Add(Me.BTipoMp)
        Me.FrVentas.Controls.Add(Me.BTipoTercero)
        Me.FrVentas.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FrVentas.Location = New System.Drawing.Point(3, 3)
        Me.FrVentas.Name = "FrVentas"
        Me.FrVentas.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrVentas.Size = New System.Drawing.Size(730, 428)
        Me.FrVentas.TabIndex = 124
        Me.FrVentas.TabStop = False
        '
        'TArtMaquila
        '
        Me.TArtMaquila.AcceptsReturn = True
        Me.TArtMaquila.BackColor = System.Drawing.SystemColors.Window
        Me.TArtMaquila.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TArtMaquila.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TArtMaquila.Location = New System.Drawing.Point(154, 179)
        Me.TArtMaquila.MaxLength = 0
        Me.TArtMaquila.Name = "TArtMaquila"
        Me.TArtMaquila.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TArtMaquila.Size = New System.Drawing.Size(73, 20)
        Me.TArtMaquila.TabIndex = 291
        Me.TArtMaquila.Tag = "ART_MAQUILA"
        '
        'Label145
        '
        Me.Label145.AutoSize = True
        Me.Label145.BackColor = System.Drawing.Color.Transparent
        Me.Label145.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label145.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label145.Location = New System.Drawing.Point(9, 182)
        Me.Label145.Name = "Label145"
        Me.Label145.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label145.Size = New System.Drawing.Size(136, 13)
        Me.Label145.TabIndex = 292
        Me.Label145.Text = "Artículo liquidación maquila"
        '
        'SL_TipoIvaVentas
        '
        Me.SL_TipoIvaVentas.Location = New System.Drawing.Point(145, 35)
        Me.SL_TipoIvaVentas.Name = "SL_TipoIvaVentas"
        Me.SL_TipoIvaVentas.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.SL_TipoIvaVentas.Properties.PopupView = Me.GridView1
        Me.SL_TipoIvaVentas.Size = New System.Drawing.Size(193, 20)
        Me.SL_TipoIvaVentas.TabIndex = 290
        Me.SL_TipoIvaVentas.Tag = "TipoIvaVenta"
        '
        'GridView1
        '
        Me.GridView1.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView1.OptionsView.ShowGroupPanel = False
        '
        'Label140
        '
        Me.Label140.AutoSize = True
        Me.Label140.BackColor = System.Drawing.Color.Transparent
        Me.Label140.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label140.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label140.Location = New System.Drawing.Point(326, 408)
        Me.Label140.Name = "Label140"
        Me.Label140.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label140.Size = New System.Drawing.Size(167, 13)
        Me.Label140.TabIndex = 289
        Me.Label140.Text = "Permite bloquear las expediciones"
        '
        'Label139
        '
        Me.Label139.AutoSize = True
        Me.Label139.BackColor = System.Drawing.Color.Transparent
        Me.Label139.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label139.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label139.Location = New System.Drawing.Point(326, 393)
        Me.Label139.Name = "Label139"
        Me.Label139.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label139.Size = New System.Drawing.Size(312, 13)
        Me.Label139.TabIndex = 288
        Me.Label139.Text = "Permite generar las etiquetas de expedición en base a un pedido"
        '
        'TextBox23
        '
        Me.TextBox23.AcceptsReturn = True
        Me.TextBox23.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox23.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBox23.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextBox23.Location = New System.Drawing.Point(388, 129)
        Me.TextBox23.MaxLength = 0
        Me.TextBox23.Name = "TextBox23"
        Me.TextBox23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox23.Size = New System.Drawing.Size(73, 20)
        Me.TextBox23.TabIndex = 286
        Me.TextBox23.Tag = "PRECIO_VENTA"
        Me.TextBox23.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label128
        '
        Me.Label128.AutoSize = True
        Me.Label128.BackColor = System.Drawing.Color.Transparent
        Me.Label128.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label128.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label128.Location = New System.Drawing.Point(287, 132)
        Me.Label128.Name = "Label128"
        Me.Label128.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label128.Size = New System.Drawing.Size(82, 13)
        Me.Label128.TabIndex = 287
        Me.Label128.Text = "Precio de venta"
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.CheckBox3)
        Me.GroupBox14.Controls.Add(Me.Label155)
        Me.GroupBox14.Controls.Add(Me.TextBox33)
        Me.GroupBox14.Controls.Add(Me.TPorcErrPeso)
        Me.GroupBox14.Controls.Add(Me.Label154)
        Me.GroupBox14.Controls.Add(Me.ChAlbVLineaPorCadaUd)
        Me.GroupBox14.Controls.Add(Me.CheckBox2)
        Me.GroupBox14.Controls.Add(Me.TextBox24)
        Me.GroupBox14.Controls.Add(Me.ChExpEan128CalcCajas)
        Me.GroupBox14.Controls.Add(Me.ChReemplazarPEsoBultos)
        Me.GroupBox14.Controls.Add(Me.CheckBox1)
        Me.GroupBox14.Location = New System.Drawing.Point(283, 186)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(429, 162)
        Me.GroupBox14.TabIndex = 285
        Me.GroupBox14.TabStop = False
        Me.GroupBox14.Text = "Expedición"
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox3.Cursor = System.Windows.Forms.Cursors.Default
        Me.CheckBox3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CheckBox3.Location = New System.Drawing.Point(263, 19)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CheckBox3.Size = New System.Drawing.Size(152, 17)
        Me.CheckBox3.TabIndex = 297
        Me.CheckBox3.Tag = "AlbV_Multipl_UdCaja"
        Me.CheckBox3.Text = "Multiplicar x unidades/caja"
        Me.ToolTip1.SetToolTip(Me.CheckBox3, "Solo tiene sentido marcar en artículos en que cada registro es un palet, tenemos " &
                "marcado el check anterior, y queremos indicar en el albarán el nº de piezas")
        Me.CheckBox3.UseVisualStyleBackColor = False
        '
        'Label155
        '
        Me.Label155.AutoSize = True
        Me.Label155.BackColor = System.Drawing.Color.Transparent
        Me.Label155.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label155.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label155.Location = New System.Drawing.Point(241, 137)
        Me.Label155.Name = "Label155"
        Me.Label155.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label155.Size = New System.Drawing.Size(125, 13)
        Me.Label155.TabIndex = 296
        Me.Label155.Text = "% tol. error peso a la baja"
        '
        'TextBox33
        '
        Me.TextBox33.AcceptsReturn = True
        Me.TextBox33.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox33.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBox33.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextBox33.Location = New System.Drawing.Point(372, 134)
        Me.TextBox33.MaxLength = 0
        Me.TextBox33.Name = "TextBox33"
        Me.TextBox33.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox33.Size = New System.Drawing.Size(51, 20)
        Me.TextBox33.TabIndex = 295
        Me.TextBox33.Tag = "PORC_ERR_EXP_DOWN"
        '
        'TPorcErrPeso
        '
        Me.TPorcErrPeso.AcceptsReturn = True
        Me.TPorcErrPeso.BackColor = System.Drawing.SystemColors.Window
        Me.TPorcErrPeso.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TPorcErrPeso.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TPorcErrPeso.Location = New System.Drawing.Point(155, 134)
        Me.TPorcErrPeso.MaxLength = 0
        Me.TPorcErrPeso.Name = "TPorcErrPeso"
        Me.TPorcErrPeso.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TPorcErrPeso.Size = New System.Drawing.Size(73, 20)
        Me.TPorcErrPeso.TabIndex = 293
        Me.TPorcErrPeso.Tag = "PORC_ERR_EXP"
        '
        'Label154
        '
        Me.Label154.AutoSize = True
        Me.Label154.BackColor = System.Drawing.Color.Transparent
        Me.Label154.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label154.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label154.Location = New System.Drawing.Point(20, 137)
        Me.Label154.Name = "Label154"
        Me.Label154.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label154.Size = New System.Drawing.Size(129, 13)
        Me.Label154.TabIndex = 294
        Me.Label154.Text = "% tolerancia error en peso"
        '
        'ChAlbVLineaPorCadaUd
        '
        Me.ChAlbVLineaPorCadaUd.AutoSize = True
        Me.ChAlbVLineaPorCadaUd.BackColor = System.Drawing.Color.Transparent
        Me.ChAlbVLineaPorCadaUd.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChAlbVLineaPorCadaUd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChAlbVLineaPorCadaUd.Location = New System.Drawing.Point(19, 111)
        Me.ChAlbVLineaPorCadaUd.Name = "ChAlbVLineaPorCadaUd"
        Me.ChAlbVLineaPorCadaUd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChAlbVLineaPorCadaUd.Size = New System.Drawing.Size(271, 17)
        Me.ChAlbVLineaPorCadaUd.TabIndex = 289
        Me.ChAlbVLineaPorCadaUd.Tag = "AlbVLineaPorCadaUd"
        Me.ChAlbVLineaPorCadaUd.Text = "Generar una línea en albarán por cada ud expedida"
        Me.ToolTip1.SetToolTip(Me.ChAlbVLineaPorCadaUd, "Se calculan las cajas dividiendo (NUMERO UDS) / (UDS POR CAJA)")
        Me.ChAlbVLineaPorCadaUd.UseVisualStyleBackColor = False
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox2.Cursor = System.Windows.Forms.Cursors.Default
        Me.CheckBox2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CheckBox2.Location = New System.Drawing.Point(19, 87)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CheckBox2.Size = New System.Drawing.Size(219, 17)
        Me.CheckBox2.TabIndex = 288
        Me.CheckBox2.Tag = "CH_CONTROLAR_DIAS_EXP"
        Me.CheckBox2.Text = "Controlar días desde fecha de envasado"
        Me.ToolTip1.SetToolTip(Me.CheckBox2, "Se calculan las cajas dividiendo (NUMERO UDS) / (UDS POR CAJA)")
        Me.CheckBox2.UseVisualStyleBackColor = False
        '
        'TextBox24
        '
        Me.TextBox24.AcceptsReturn = True
        Me.TextBox24.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox24.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBox24.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextBox24.Location = New System.Drawing.Point(244, 85)
        Me.TextBox24.MaxLength = 0
        Me.TextBox24.Name = "TextBox24"
        Me.TextBox24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox24.Size = New System.Drawing.Size(59, 20)
        Me.TextBox24.TabIndex = 287
        Me.TextBox24.Tag = "DIAS_EXP"
        '
        'ChExpEan128CalcCajas
        '
        Me.ChExpEan128CalcCajas.AutoSize = True
        Me.ChExpEan128CalcCajas.BackColor = System.Drawing.Color.Transparent
        Me.ChExpEan128CalcCajas.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChExpEan128CalcCajas.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChExpEan128CalcCajas.Location = New System.Drawing.Point(19, 64)
        Me.ChExpEan128CalcCajas.Name = "ChExpEan128CalcCajas"
        Me.ChExpEan128CalcCajas.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChExpEan128CalcCajas.Size = New System.Drawing.Size(163, 17)
        Me.ChExpEan128CalcCajas.TabIndex = 285
        Me.ChExpEan128CalcCajas.Tag = "CH_EAN128_CALC_CAJAS"
        Me.ChExpEan128CalcCajas.Text = "EAN128:  UD=Calcular cajas"
        Me.ToolTip1.SetToolTip(Me.ChExpEan128CalcCajas, "Se calculan las cajas dividiendo (NUMERO UDS) / (UDS POR CAJA)")
        Me.ChExpEan128CalcCajas.UseVisualStyleBackColor = False
        '
        'ChReemplazarPEsoBultos
        '
        Me.ChReemplazarPEsoBultos.AutoSize = True
        Me.ChReemplazarPEsoBultos.BackColor = System.Drawing.Color.Transparent
        Me.ChReemplazarPEsoBultos.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChReemplazarPEsoBultos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChReemplazarPEsoBultos.Location = New System.Drawing.Point(19, 41)
        Me.ChReemplazarPEsoBultos.Name = "ChReemplazarPEsoBultos"
        Me.ChReemplazarPEsoBultos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChReemplazarPEsoBultos.Size = New System.Drawing.Size(159, 17)
        Me.ChReemplazarPEsoBultos.TabIndex = 283
        Me.ChReemplazarPEsoBultos.Tag = "CH_PIEZAS_COMO_PESO"
        Me.ChReemplazarPEsoBultos.Text = "Reemplazar peso por piezas"
        Me.ChReemplazarPEsoBultos.UseVisualStyleBackColor = False
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox1.Cursor = System.Windows.Forms.Cursors.Default
        Me.CheckBox1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CheckBox1.Location = New System.Drawing.Point(19, 19)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CheckBox1.Size = New System.Drawing.Size(238, 17)
        Me.CheckBox1.TabIndex = 284
        Me.CheckBox1.Tag = "CH_PIEZAS_COMO_UD"
        Me.CheckBox1.Text = "Reemplazar uds escaneadas por num_bultos"
        Me.ToolTip1.SetToolTip(Me.CheckBox1, "En vez de una unidad por cada escaneo, se tomarán el nº de piezas (si escaneamos " &
                "cajas) o el nº de cajas (si escaneamos palets)")
        Me.CheckBox1.UseVisualStyleBackColor = False
        '
        'Peso
        '
        Me.Peso.AcceptsReturn = True
        Me.Peso.BackColor = System.Drawing.SystemColors.Window
        Me.Peso.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Peso.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Peso.Location = New System.Drawing.Point(231, 390)
        Me.Peso.MaxLength = 25
        Me.Peso.Name = "Peso"
        Me.Peso.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Peso.Size = New System.Drawing.Size(89, 20)
        Me.Peso.TabIndex = 282
        Me.Peso.Tag = "EXP_PESO_MAX"
        Me.Peso.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.Peso, "Valor defecto en parámetro: AlbVPesoMaximoCaja")
        '
        'Label123
        '
        Me.Label123.AutoSize = True
        Me.Label123.BackColor = System.Drawing.Color.Transparent
        Me.Label123.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label123.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label123.Location = New System.Drawing.Point(9, 393)
        Me.Label123.Name = "Label123"
        Me.Label123.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label123.Size = New System.Drawing.Size(161, 13)
        Me.Label123.TabIndex = 281
        Me.Label123.Text = "Peso máximo caja de expedición"
        '
        'TextBox15
        '
        Me.TextBox15.AcceptsReturn = True
        Me.TextBox15.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox15.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBox15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextBox15.Location = New System.Drawing.Point(231, 368)
        Me.TextBox15.MaxLength = 0
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox15.Size = New System.Drawing.Size(381, 20)
        Me.TextBox15.TabIndex = 262
        Me.TextBox15.Tag = "ALBV_OBS"
        '
        'Label114
        '
        Me.Label114.AutoSize = True
        Me.Label114.BackColor = System.Drawing.Color.Transparent
        Me.Label114.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label114.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label114.Location = New System.Drawing.Point(9, 371)
        Me.Label114.Name = "Label114"
        Me.Label114.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label114.Size = New System.Drawing.Size(218, 13)
        Me.Label114.TabIndex = 263
        Me.Label114.Text = "Observaciones en línea de albarán de venta"
        '
        'TFamProve
        '
        Me.TFamProve.AcceptsReturn = True
        Me.TFamProve.BackColor = System.Drawing.SystemColors.Window
        Me.TFamProve.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFamProve.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFamProve.Location = New System.Drawing.Point(388, 155)
        Me.TFamProve.MaxLength = 0
        Me.TFamProve.Name = "TFamProve"
        Me.TFamProve.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFamProve.Size = New System.Drawing.Size(73, 20)
        Me.TFamProve.TabIndex = 261
        Me.TFamProve.Tag = "FAM_CLIENTE"
        '
        'Label113
        '
        Me.Label113.AutoSize = True
        Me.Label113.BackColor = System.Drawing.Color.Transparent
        Me.Label113.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label113.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label113.Location = New System.Drawing.Point(287, 158)
        Me.Label113.Name = "Label113"
        Me.Label113.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label113.Size = New System.Drawing.Size(90, 13)
        Me.Label113.TabIndex = 260
        Me.Label113.Text = "Familia del cliente"
        '
        'ChPocketPc
        '
        Me.ChPocketPc.AutoSize = True
        Me.ChPocketPc.BackColor = System.Drawing.Color.Transparent
        Me.ChPocketPc.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChPocketPc.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ChPocketPc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChPocketPc.Location = New System.Drawing.Point(284, 107)
        Me.ChPocketPc.Name = "ChPocketPc"
        Me.ChPocketPc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChPocketPc.Size = New System.Drawing.Size(190, 17)
        Me.ChPocketPc.TabIndex = 257
        Me.ChPocketPc.Tag = "CH_POCKET_PC"
        Me.ChPocketPc.Text = "Sincronizar con Pocket PC pedidos"
        Me.ChPocketPc.UseVisualStyleBackColor = False
        '
        'TTipoMP
        '
        Me.TTipoMP.AcceptsReturn = True
        Me.TTipoMP.BackColor = System.Drawing.SystemColors.Window
        Me.TTipoMP.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TTipoMP.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TTipoMP.Location = New System.Drawing.Point(154, 341)
        Me.TTipoMP.MaxLength = 0
        Me.TTipoMP.Name = "TTipoMP"
        Me.TTipoMP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TTipoMP.Size = New System.Drawing.Size(73, 20)
        Me.TTipoMP.TabIndex = 241
        Me.TTipoMP.Tag = "TIPO_MP"
        '
        'TUdExpedicion
        '
        Me.TUdExpedicion.AcceptsReturn = True
        Me.TUdExpedicion.BackColor = System.Drawing.SystemColors.Window
        Me.TUdExpedicion.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TUdExpedicion.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TUdExpedicion.Location = New System.Drawing.Point(356, 72)
        Me.TUdExpedicion.MaxLength = 0
        Me.TUdExpedicion.Name = "TUdExpedicion"
        Me.TUdExpedicion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TUdExpedicion.Size = New System.Drawing.Size(73, 20)
        Me.TUdExpedicion.TabIndex = 239
        Me.TUdExpedicion.Tag = "UD_EXPED"
        '
        'BUdExpedicion
        '
        Me.BUdExpedicion.BackColor = System.Drawing.SystemColors.Control
        Me.BUdExpedicion.Cursor = System.Windows.Forms.Cursors.Default
        Me.BUdExpedicion.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BUdExpedicion.Location = New System.Drawing.Point(430, 72)
        Me.BUdExpedicion.Name = "BUdExpedicion"
        Me.BUdExpedicion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BUdExpedicion.Size = New System.Drawing.Size(33, 21)
        Me.BUdExpedicion.TabIndex = 238
        Me.BUdExpedicion.Text = "..."
        Me.BUdExpedicion.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BUdExpedicion.UseVisualStyleBackColor = False
        '
        'TDato_74
        '
        Me.TDato_74.AcceptsReturn = True
        Me.TDato_74.BackColor = System.Drawing.SystemColors.Window
        Me.TDato_74.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDato_74.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDato_74.Location = New System.Drawing.Point(154, 309)
        Me.TDato_74.MaxLength = 0
        Me.TDato_74.Name = "TDato_74"
        Me.TDato_74.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TDato_74.Size = New System.Drawing.Size(73, 20)
        Me.TDato_74.TabIndex = 198
        Me.TDato_74.Tag = "DIAS_ENTREGA"
        Me.TDato_74.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TDato_69
        '
        Me.TDato_69.AcceptsReturn = True
        Me.TDato_69.BackColor = System.Drawing.SystemColors.Window
        Me.TDato_69.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDato_69.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDato_69.Location = New System.Drawing.Point(154, 233)
        Me.TDato_69.MaxLength = 0
        Me.TDato_69.Name = "TDato_69"
        Me.TDato_69.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TDato_69.Size = New System.Drawing.Size(73, 20)
        Me.TDato_69.TabIndex = 182
        Me.TDato_69.Tag = "V_CANTIDAD_PEDIDO_MIN"
        Me.TDato_69.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TDato_59
        '
        Me.TDato_59.AcceptsReturn = True
        Me.TDato_59.BackColor = System.Drawing.SystemColors.Window
        Me.TDato_59.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDato_59.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDato_59.Location = New System.Drawing.Point(154, 282)
        Me.TDato_59.MaxLength = 0
        Me.TDato_59.Name = "TDato_59"
        Me.TDato_59.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TDato_59.Size = New System.Drawing.Size(73, 20)
        Me.TDato_59.TabIndex = 154
        Me.TDato_59.Tag = "PRECIO_REF"
        Me.TDato_59.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TDato_56
        '
        Me.TDato_56.AcceptsReturn = True
        Me.TDato_56.BackColor = System.Drawing.SystemColors.Window
        Me.TDato_56.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDato_56.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDato_56.Location = New System.Drawing.Point(154, 261)
        Me.TDato_56.MaxLength = 2
        Me.TDato_56.Name = "TDato_56"
        Me.TDato_56.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TDato_56.Size = New System.Drawing.Size(73, 20)
        Me.TDato_56.TabIndex = 153
        Me.TDato_56.Tag = "PREFIJO_TICKET"
        '
        'TDato_55
        '
        Me.TDato_55.AcceptsReturn = True
        Me.TDato_55.BackColor = System.Drawing.SystemColors.Window
        Me.TDato_55.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDato_55.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDato_55.Location = New System.Drawing.Point(154, 202)
        Me.TDato_55.MaxLength = 0
        Me.TDato_55.Name = "TDato_55"
        Me.TDato_55.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TDato_55.Size = New System.Drawing.Size(73, 20)
        Me.TDato_55.TabIndex = 152
        Me.TDato_55.Tag = "COD_CENTRAL"
        '
        'TDato_51
        '
        Me.TDato_51.AcceptsReturn = True
        Me.TDato_51.BackColor = System.Drawing.SystemColors.Window
        Me.TDato_51.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDato_51.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDato_51.Location = New System.Drawing.Point(154, 157)
        Me.TDato_51.MaxLength = 0
        Me.TDato_51.Name = "TDato_51"
        Me.TDato_51.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TDato_51.Size = New System.Drawing.Size(73, 20)
        Me.TDato_51.TabIndex = 151
        Me.TDato_51.Tag = "ART_FACTURACION"
        '
        'TDato_47
        '
        Me.TDato_47.AcceptsReturn = True
        Me.TDato_47.BackColor = System.Drawing.SystemColors.Window
        Me.TDato_47.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDato_47.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDato_47.Location = New System.Drawing.Point(154, 136)
        Me.TDato_47.MaxLength = 0
        Me.TDato_47.Name = "TDato_47"
        Me.TDato_47.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TDato_47.Size = New System.Drawing.Size(73, 20)
        Me.TDato_47.TabIndex = 150
        Me.TDato_47.Tag = "N_ETI_EXPE"
        '
        'TDato_46
        '
        Me.TDato_46.AcceptsReturn = True
        Me.TDato_46.BackColor = System.Drawing.SystemColors.Window
        Me.TDato_46.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDato_46.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDato_46.Location = New System.Drawing.Point(154, 115)
        Me.TDato_46.MaxLength = 0
        Me.TDato_46.Name = "TDato_46"
        Me.TDato_46.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TDato_46.Size = New System.Drawing.Size(73, 20)
        Me.TDato_46.TabIndex = 149
        Me.TDato_46.Tag = "PORC_TASA"
        Me.TDato_46.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TDato_45
        '
        Me.TDato_45.AcceptsReturn = True
        Me.TDato_45.BackColor = System.Drawing.SystemColors.Window
        Me.TDato_45.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDato_45.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDato_45.Location = New System.Drawing.Point(154, 94)
        Me.TDato_45.MaxLength = 0
        Me.TDato_45.Name = "TDato_45"
        Me.TDato_45.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TDato_45.Size = New System.Drawing.Size(73, 20)
        Me.TDato_45.TabIndex = 148
        Me.TDato_45.Tag = "ARTIC_TASA"
        '
        'TTipoTercero
        '
        Me.TTipoTercero.AcceptsReturn = True
        Me.TTipoTercero.BackColor = System.Drawing.SystemColors.Window
        Me.TTipoTercero.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TTipoTercero.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TTipoTercero.Location = New System.Drawing.Point(154, 73)
        Me.TTipoTercero.MaxLength = 0
        Me.TTipoTercero.Name = "TTipoTercero"
        Me.TTipoTercero.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TTipoTercero.Size = New System.Drawing.Size(73, 20)
        Me.TTipoTercero.TabIndex = 144
        Me.TTipoTercero.Tag = "TIPO_TERCERO"
        '
        'Label96
        '
        Me.Label96.AutoSize = True
        Me.Label96.BackColor = System.Drawing.Color.Transparent
        Me.Label96.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label96.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label96.Location = New System.Drawing.Point(13, 344)
        Me.Label96.Name = "Label96"
        Me.Label96.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label96.Size = New System.Drawing.Size(108, 13)
        Me.Label96.TabIndex = 243
        Me.Label96.Text = "Tipo de materia prima"
        '
        'Label95
        '
        Me.Label95.AutoSize = True
        Me.Label95.BackColor = System.Drawing.Color.Transparent
        Me.Label95.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label95.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label95.Location = New System.Drawing.Point(280, 76)
        Me.Label95.Name = "Label95"
        Me.Label95.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label95.Size = New System.Drawing.Size(75, 13)
        Me.Label95.TabIndex = 240
        Me.Label95.Text = "Ud expedición"
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.BackColor = System.Drawing.Color.Transparent
        Me.Label78.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label78.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label78.Location = New System.Drawing.Point(13, 312)
        Me.Label78.Name = "Label78"
        Me.Label78.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label78.Size = New System.Drawing.Size(69, 13)
        Me.Label78.TabIndex = 199
        Me.Label78.Text = "Días entrega"
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.BackColor = System.Drawing.Color.Transparent
        Me.Label73.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label73.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label73.Location = New System.Drawing.Point(9, 236)
        Me.Label73.Name = "Label73"
        Me.Label73.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label73.Size = New System.Drawing.Size(121, 13)
        Me.Label73.TabIndex = 183
        Me.Label73.Text = "Cantidad mínima pedido"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.BackColor = System.Drawing.Color.Transparent
        Me.Label35.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label35.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label35.Location = New System.Drawing.Point(9, 76)
        Me.Label35.Name = "Label35"
        Me.Label35.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label35.Size = New System.Drawing.Size(79, 13)
        Me.Label35.TabIndex = 163
        Me.Label35.Text = "Tipo de tercero"
        '
        'Label42
        '
        Me.Label42.BackColor = System.Drawing.Color.Transparent
        Me.Label42.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label42.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label42.Location = New System.Drawing.Point(16, 16)
        Me.Label42.Name = "Label42"
        Me.Label42.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label42.Size = New System.Drawing.Size(93, 17)
        Me.Label42.TabIndex = 162
        Me.Label42.Text = "V E N T A S"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.BackColor = System.Drawing.Color.Transparent
        Me.Label46.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label46.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label46.Location = New System.Drawing.Point(9, 97)
        Me.Label46.Name = "Label46"
        Me.Label46.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label46.Size = New System.Drawing.Size(67, 13)
        Me.Label46.TabIndex = 161
        Me.Label46.Text = "Artículo tasa"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.BackColor = System.Drawing.Color.Transparent
        Me.Label47.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label47.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label47.Location = New System.Drawing.Point(9, 114)
        Me.Label47.Name = "Label47"
        Me.Label47.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label47.Size = New System.Drawing.Size(38, 13)
        Me.Label47.TabIndex = 160
        Me.Label47.Text = "% tasa"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.BackColor = System.Drawing.Color.Transparent
        Me.Label48.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label48.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label48.Location = New System.Drawing.Point(9, 139)
        Me.Label48.Name = "Label48"
        Me.Label48.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label48.Size = New System.Drawing.Size(100, 13)
        Me.Label48.TabIndex = 159
        Me.Label48.Text = "Nº etiquetas exped."
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.BackColor = System.Drawing.Color.Transparent
        Me.Label54.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label54.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label54.Location = New System.Drawing.Point(9, 160)
        Me.Label54.Name = "Label54"
        Me.Label54.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label54.Size = New System.Drawing.Size(100, 13)
        Me.Label54.TabIndex = 158
        Me.Label54.Text = "Artículo facturación"
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.BackColor = System.Drawing.Color.Transparent
        Me.Label58.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label58.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label58.Location = New System.Drawing.Point(5, 205)
        Me.Label58.Name = "Label58"
        Me.Label58.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label58.Size = New System.Drawing.Size(142, 13)
        Me.Label58.TabIndex = 157
        Me.Label58.Text = "Código exportación a central"
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.BackColor = System.Drawing.Color.Transparent
        Me.Label59.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label59.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label59.Location = New System.Drawing.Point(13, 264)
        Me.Label59.Name = "Label59"
        Me.Label59.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label59.Size = New System.Drawing.Size(89, 13)
        Me.Label59.TabIndex = 156
        Me.Label59.Text = "Prefijo ticket TPV"
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.BackColor = System.Drawing.Color.Transparent
        Me.Label63.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label63.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label63.Location = New System.Drawing.Point(13, 285)
        Me.Label63.Name = "Label63"
        Me.Label63.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label63.Size = New System.Drawing.Size(102, 13)
        Me.Label63.TabIndex = 155
        Me.Label63.Text = "Precio de referencia"
        '
        'BTipoMp
        '
        Me.BTipoMp.BackColor = System.Drawing.SystemColors.Control
        Me.BTipoMp.Cursor = System.Windows.Forms.Cursors.Default
        Me.BTipoMp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BTipoMp.Location = New System.Drawing.Point(227, 341)
        Me.BTipoMp.Name = "BTipoMp"
        Me.BTipoMp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BTipoMp.Size = New System.Drawing.Size(33, 21)
        Me.BTipoMp.TabIndex = 242
        Me.BTipoMp.Text = "..."
        Me.BTipoMp.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BTipoMp.UseVisualStyleBackColor = False
        '
        'BTipoTercero
        '
        Me.BTipoTercero.BackColor = System.Drawing.SystemColors.Control
        Me.BTipoTercero.Cursor = System.Windows.Forms.Cursors.Default
        Me.BTipoTercero.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BTipoTercero.Location = New System.Drawing.Point(228, 72)
        Me.BTipoTercero.Name = "BTipoTercero"
        Me.BTipoTercero.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BTipoTercero.Size = New System.Drawing.Size(33, 21)
        Me.BTipoTercero.TabIndex = 145
        Me.BTipoTercero.Text = "..."
        Me.BTipoTercero.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BTipoTercero.UseVisualStyleBackColor = False
        '
        'TabPage9
        '
        Me.TabPage9.Location = New System.Drawing.Point(4, 22)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage9.Size = New System.Drawing.Size(742, 437)
        Me.TabPage9.TabIndex = 1
        Me.TabPage9.Text = "Referencias"
        Me.TabPage9.UseVisualStyleBackColor = True
        '
        'TabPage8
        '
        Me.TabPage8.Controls.Add(Me.Frame1)
        Me.TabPage8.Location = New System.Drawing.Point(4, 22)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Size = New System.Drawing.Size(756, 486)
        Me.TabPage8.TabIndex = 8
        Me.TabPage8.Text = "Sustitutivos"
        Me.TabPage8.UseVisualStyleBackColor = True
        Me.TabPage8.Visible = False
        '
        'Frame1
        '
        Me.Frame1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Frame1.BackColor = System.Drawing.Color.Transparent
        Me.Frame1.Controls.Add(Me.LV_Sust)
        Me.Frame1.Controls.Add(Me.BRehacerLista)
        Me.Frame1.Controls.Add(Me.BSustNuevo)
        Me.Frame1.Controls.Add(Me.BSustEditar)
        Me.Frame1.Controls.Add(Me.BSustBorrar)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Frame1.Location = New System.Drawing.Point(8, 8)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(737, 447)
        Me.Frame1.TabIndex = 190
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Artículos sustitutivos"
        '
        'LV_Sust
        '
        Me.LV_Sust.AllowColumnReorder = True
        Me.LV_Sust.AllowDrop = True
        Me.LV_Sust.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.LV_Sust.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LV_Sust.FullRowSelect = True
        Me.LV_Sust.GridLines = True
        Me.LV_Sust.HideSelection = False
        Me.LV_Sust.Location = New System.Drawing.Point(8, 60)
        Me.LV_Sust.Name = "LV_Sust"
        Me.LV_Sust.Size = New System.Drawing.Size(724, 383)
        Me.LV_Sust.TabIndex = 195
        Me.LV_Sust.UseCompatibleStateImageBehavior = False
        Me.LV_Sust.View = System.Windows.Forms.View.Details
        '
        'BRehacerLista
        '
        Me.BRehacerLista.BackColor = System.Drawing.SystemColors.Control
        Me.BRehacerLista.Cursor = System.Windows.Forms.Cursors.Default
        Me.BRehacerLista.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BRehacerLista.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BRehacerLista.Image = CType(resources.GetObject("BRehacerLista.Image"), System.Drawing.Image)
        Me.BRehacerLista.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BRehacerLista.Location = New System.Drawing.Point(8, 16)
        Me.BRehacerLista.Name = "BRehacerLista"
        Me.BRehacerLista.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BRehacerLista.Size = New System.Drawing.Size(53, 40)
        Me.BRehacerLista.TabIndex = 194
        Me.BRehacerLista.Text = "&Lista"
        Me.BRehacerLista.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BRehacerLista.UseVisualStyleBackColor = False
        '
        'BSustNuevo
        '
        Me.BSustNuevo.BackColor = System.Drawing.SystemColors.Control
        Me.BSustNuevo.Cursor = System.Windows.Forms.Cursors.Default
        Me.BSustNuevo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BSustNuevo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BSustNuevo.Image = CType(resources.GetObject("BSustNuevo.Image"), System.Drawing.Image)
        Me.BSustNuevo.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BSustNuevo.Location = New System.Drawing.Point(64, 16)
        Me.BSustNuevo.Name = "BSustNuevo"
        Me.BSustNuevo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BSustNuevo.Size = New System.Drawing.Size(53, 40)
        Me.BSustNuevo.TabIndex = 193
        Me.BSustNuevo.Text = "&Nuevo"
        Me.BSustNuevo.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BSustNuevo.UseVisualStyleBackColor = False
        '
        'BSustEditar
        '
        Me.BSustEditar.BackColor = System.Drawing.SystemColors.Control
        Me.BSustEditar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BSustEditar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BSustEditar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BSustEditar.Image = CType(resources.GetObject("BSustEditar.Image"), System.Drawing.Image)
        Me.BSustEditar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BSustEditar.Location = New System.Drawing.Point(120, 16)
        Me.BSustEditar.Name = "BSustEditar"
        Me.BSustEditar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BSustEditar.Size = New System.Drawing.Size(57, 40)
        Me.BSustEditar.TabIndex = 192
        Me.BSustEditar.Text = "&Editar"
        Me.BSustEditar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BSustEditar.UseVisualStyleBackColor = False
        '
        'BSustBorrar
        '
        Me.BSustBorrar.BackColor = System.Drawing.SystemColors.Control
        Me.BSustBorrar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BSustBorrar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BSustBorrar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BSustBorrar.Image = CType(resources.GetObject("BSustBorrar.Image"), System.Drawing.Image)
        Me.BSustBorrar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BSustBorrar.Location = New System.Drawing.Point(180, 16)
        Me.BSustBorrar.Name = "BSustBorrar"
        Me.BSustBorrar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BSustBorrar.Size = New System.Drawing.Size(57, 40)
        Me.BSustBorrar.TabIndex = 191
        Me.BSustBorrar.Text = "&Borrar"
        Me.BSustBorrar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BSustBorrar.UseVisualStyleBackColor = False
        '
        'TabContabilidad
        '
        Me.TabContabilidad.Controls.Add(Me.GroupBox21)
        Me.TabContabilidad.Controls.Add(Me.GroupBox20)
        Me.TabContabilidad.Controls.Add(Me.Label120)
        Me.TabContabilidad.Controls.Add(Me.Label119)
        Me.TabContabilidad.Controls.Add(Me.Label118)
        Me.TabContabilidad.Controls.Add(Me.Label117)
        Me.TabContabilidad.Controls.Add(Me.GroupBox1)
        Me.TabContabilidad.Location = New System.Drawing.Point(4, 22)
        Me.TabContabilidad.Name = "TabContabilidad"
        Me.TabContabilidad.Size = New System.Drawing.Size(756, 486)
        Me.TabContabilidad.TabIndex = 9
        Me.TabContabilidad.Text = "Contabilidad"
        Me.TabContabilidad.UseVisualStyleBackColor = True
        '
        'GroupBox21
        '
        Me.GroupBox21.Controls.Add(Me.Label165)
        Me.GroupBox21.Controls.Add(Me.TextBox38)
        Me.GroupBox21.Controls.Add(Me.TextBox41)
        Me.GroupBox21.Controls.Add(Me.Label168)
        Me.GroupBox21.Controls.Add(Me.Label169)
        Me.GroupBox21.Controls.Add(Me.TextBox42)
        Me.GroupBox21.Location = New System.Drawing.Point(469, 27)
        Me.GroupBox21.Name = "GroupBox21"
        Me.GroupBox21.Size = New System.Drawing.Size(207, 93)
        Me.GroupBox21.TabIndex = 251
        Me.GroupBox21.TabStop = False
        Me.GroupBox21.Text = "Ventas"
        '
        'Label165
        '
        Me.Label165.AutoSize = True
        Me.Label165.BackColor = System.Drawing.Color.Transparent
        Me.Label165.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label165.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label165.Location = New System.Drawing.Point(10, 65)
        Me.Label165.Name = "Label165"
        Me.Label165.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label165.Size = New System.Drawing.Size(91, 13)
        Me.Label165.TabIndex = 249
        Me.Label165.Text = "Centro de coste 3"
        '
        'TextBox38
        '
        Me.TextBox38.AcceptsReturn = True
        Me.TextBox38.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox38.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBox38.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextBox38.Location = New System.Drawing.Point(118, 61)
        Me.TextBox38.MaxLength = 0
        Me.TextBox38.Name = "TextBox38"
        Me.TextBox38.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox38.Size = New System.Drawing.Size(78, 20)
        Me.TextBox38.TabIndex = 248
        Me.TextBox38.Tag = "CCoste_V3"
        '
        'TextBox41
        '
        Me.TextBox41.AcceptsReturn = True
        Me.TextBox41.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox41.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBox41.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextBox41.Location = New System.Drawing.Point(118, 19)
        Me.TextBox41.MaxLength = 0
        Me.TextBox41.Name = "TextBox41"
        Me.TextBox41.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox41.Size = New System.Drawing.Size(78, 20)
        Me.TextBox41.TabIndex = 244
        Me.TextBox41.Tag = "CCoste_V1"
        '
        'Label168
        '
        Me.Label168.AutoSize = True
        Me.Label168.BackColor = System.Drawing.Color.Transparent
        Me.Label168.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label168.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label168.Location = New System.Drawing.Point(10, 23)
        Me.Label168.Name = "Label168"
        Me.Label168.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label168.Size = New System.Drawing.Size(91, 13)
        Me.Label168.TabIndex = 245
        Me.Label168.Text = "Centro de coste 1"
        '
        'Label169
        '
        Me.Label169.AutoSize = True
        Me.Label169.BackColor = System.Drawing.Color.Transparent
        Me.Label169.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label169.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label169.Location = New System.Drawing.Point(10, 44)
        Me.Label169.Name = "Label169"
        Me.Label169.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label169.Size = New System.Drawing.Size(91, 13)
        Me.Label169.TabIndex = 247
        Me.Label169.Text = "Centro de coste 2"
        '
        'TextBox42
        '
        Me.TextBox42.AcceptsReturn = True
        Me.TextBox42.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox42.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBox42.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextBox42.Location = New System.Drawing.Point(118, 40)
        Me.TextBox42.MaxLength = 0
        Me.TextBox42.Name = "TextBox42"
        Me.TextBox42.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox42.Size = New System.Drawing.Size(78, 20)
        Me.TextBox42.TabIndex = 246
        Me.TextBox42.Tag = "CCoste_V2"
        '
        'GroupBox20
        '
        Me.GroupBox20.Controls.Add(Me.Label163)
        Me.GroupBox20.Controls.Add(Me.TextBox37)
        Me.GroupBox20.Controls.Add(Me.TextBox39)
        Me.GroupBox20.Controls.Add(Me.Label166)
        Me.GroupBox20.Controls.Add(Me.Label167)
        Me.GroupBox20.Controls.Add(Me.TextBox40)
        Me.GroupBox20.Location = New System.Drawing.Point(256, 27)
        Me.GroupBox20.Name = "GroupBox20"
        Me.GroupBox20.Size = New System.Drawing.Size(207, 93)
        Me.GroupBox20.TabIndex = 250
        Me.GroupBox20.TabStop = False
        Me.GroupBox20.Text = "Compras"
        '
        'Label163
        '
        Me.Label163.AutoSize = True
        Me.Label163.BackColor = System.Drawing.Color.Transparent
        Me.Label163.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label163.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label163.Location = New System.Drawing.Point(10, 65)
        Me.Label163.Name = "Label163"
        Me.Label163.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label163.Size = New System.Drawing.Size(91, 13)
        Me.Label163.TabIndex = 249
        Me.Label163.Text = "Centro de coste 3"
        '
        'TextBox37
        '
        Me.TextBox37.AcceptsReturn = True
        Me.TextBox37.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox37.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBox37.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextBox37.Location = New System.Drawing.Point(118, 61)
        Me.TextBox37.MaxLength = 0
        Me.TextBox37.Name = "TextBox37"
        Me.TextBox37.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox37.Size = New System.Drawing.Size(78, 20)
        Me.TextBox37.TabIndex = 248
        Me.TextBox37.Tag = "CCoste_C3"
        '
        'TextBox39
        '
        Me.TextBox39.AcceptsReturn = True
        Me.TextBox39.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox39.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBox39.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextBox39.Location = New System.Drawing.Point(118, 19)
        Me.TextBox39.MaxLength = 0
        Me.TextBox39.Name = "TextBox39"
        Me.TextBox39.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox39.Size = New System.Drawing.Size(78, 20)
        Me.TextBox39.TabIndex = 244
        Me.TextBox39.Tag = "CCoste_C1"
        '
        'Label166
        '
        Me.Label166.AutoSize = True
        Me.Label166.BackColor = System.Drawing.Color.Transparent
        Me.Label166.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label166.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label166.Location = New System.Drawing.Point(10, 23)
        Me.Label166.Name = "Label166"
        Me.Label166.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label166.Size = New System.Drawing.Size(91, 13)
        Me.Label166.TabIndex = 245
        Me.Label166.Text = "Centro de coste 1"
        '
        'Label167
        '
        Me.Label167.AutoSize = True
        Me.Label167.BackColor = System.Drawing.Color.Transparent
        Me.Label167.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label167.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label167.Location = New System.Drawing.Point(10, 44)
        Me.Label167.Name = "Label167"
        Me.Label167.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label167.Size = New System.Drawing.Size(91, 13)
        Me.Label167.TabIndex = 247
        Me.Label167.Text = "Centro de coste 2"
        '
        'TextBox40
        '
        Me.TextBox40.AcceptsReturn = True
        Me.TextBox40.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox40.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBox40.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextBox40.Location = New System.Drawing.Point(118, 40)
        Me.TextBox40.MaxLength = 0
        Me.TextBox40.Name = "TextBox40"
        Me.TextBox40.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox40.Size = New System.Drawing.Size(78, 20)
        Me.TextBox40.TabIndex = 246
        Me.TextBox40.Tag = "CCoste_C2"
        '
        'Label120
        '
        Me.Label120.AutoSize = True
        Me.Label120.BackColor = System.Drawing.Color.Transparent
        Me.Label120.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label120.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label120.Location = New System.Drawing.Point(73, 262)
        Me.Label120.Name = "Label120"
        Me.Label120.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label120.Size = New System.Drawing.Size(124, 13)
        Me.Label120.TabIndex = 249
        Me.Label120.Text = "3.- Parámetros generales"
        '
        'Label119
        '
        Me.Label119.AutoSize = True
        Me.Label119.BackColor = System.Drawing.Color.Transparent
        Me.Label119.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label119.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label119.Location = New System.Drawing.Point(73, 239)
        Me.Label119.Name = "Label119"
        Me.Label119.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label119.Size = New System.Drawing.Size(106, 13)
        Me.Label119.TabIndex = 248
        Me.Label119.Text = "2.- Ficha de la familia"
        '
        'Label118
        '
        Me.Label118.AutoSize = True
        Me.Label118.BackColor = System.Drawing.Color.Transparent
        Me.Label118.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label118.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label118.Location = New System.Drawing.Point(73, 217)
        Me.Label118.Name = "Label118"
        Me.Label118.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label118.Size = New System.Drawing.Size(102, 13)
        Me.Label118.TabIndex = 247
        Me.Label118.Text = "1.- Ficha de artículo"
        '
        'Label117
        '
        Me.Label117.AutoSize = True
        Me.Label117.BackColor = System.Drawing.Color.Transparent
        Me.Label117.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label117.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label117.Location = New System.Drawing.Point(11, 191)
        Me.Label117.Name = "Label117"
        Me.Label117.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label117.Size = New System.Drawing.Size(130, 13)
        Me.Label117.TabIndex = 246
        Me.Label117.Text = "ORDEN DE PRIORIDAD:"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.TextBox16)
        Me.GroupBox1.Controls.Add(Me.Label115)
        Me.GroupBox1.Controls.Add(Me.Label116)
        Me.GroupBox1.Controls.Add(Me.TextBox17)
        Me.GroupBox1.Controls.Add(Me.TDato_93)
        Me.GroupBox1.Controls.Add(Me.Label98)
        Me.GroupBox1.Controls.Add(Me.Label99)
        Me.GroupBox1.Controls.Add(Me.TDato_94)
        Me.GroupBox1.Location = New System.Drawing.Point(14, 27)
        Me.GroupBox1.Name = "GroupBox1"
    End Sub
End Class
End Namespace
