Namespace StrTrazabilidad
Partial Class FTercero
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Me.ChFraSimplificada.UseVisualStyleBackColor = False
        Me.GroupBox14.Controls.Add(Me.TextBox57)
        Me.GroupBox14.Controls.Add(Me.Label194)
        Me.GroupBox14.Location = New System.Drawing.Point(6, 171)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(216, 40)
        Me.GroupBox14.TabIndex = 28
        Me.GroupBox14.TabStop = False
        Me.GroupBox14.Text = "IRPF"
        '
        'TextBox57
        '
        Me.TextBox57.AcceptsReturn = True
        Me.TextBox57.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox57.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBox57.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextBox57.Location = New System.Drawing.Point(104, 14)
        Me.TextBox57.MaxLength = 0
        Me.TextBox57.Name = "TextBox57"
        Me.TextBox57.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox57.Size = New System.Drawing.Size(49, 20)
        Me.TextBox57.TabIndex = 8
        Me.TextBox57.Tag = "T.PORC_RETENCION_CLI"
        '
        'Label194
        '
        Me.Label194.AutoSize = True
        Me.Label194.BackColor = System.Drawing.Color.Transparent
        Me.Label194.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label194.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label194.Location = New System.Drawing.Point(35, 17)
        Me.Label194.Name = "Label194"
        Me.Label194.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label194.Size = New System.Drawing.Size(62, 13)
        Me.Label194.TabIndex = 7
        Me.Label194.Text = "% retención"
        '
        'CoTipoOperacionVenta
        '
        Me.CoTipoOperacionVenta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoTipoOperacionVenta.DropDownWidth = 300
        Me.CoTipoOperacionVenta.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CoTipoOperacionVenta.FormattingEnabled = True
        Me.CoTipoOperacionVenta.Location = New System.Drawing.Point(71, 17)
        Me.CoTipoOperacionVenta.Name = "CoTipoOperacionVenta"
        Me.CoTipoOperacionVenta.Size = New System.Drawing.Size(167, 22)
        Me.CoTipoOperacionVenta.TabIndex = 27
        Me.CoTipoOperacionVenta.Tag = "T.RegIvaVenta"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.BackColor = System.Drawing.Color.Transparent
        Me.Label34.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label34.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label34.Location = New System.Drawing.Point(4, 21)
        Me.Label34.Name = "Label34"
        Me.Label34.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label34.Size = New System.Drawing.Size(66, 13)
        Me.Label34.TabIndex = 3
        Me.Label34.Text = "Régimen iva"
        '
        'TTarifa
        '
        Me.TTarifa.AcceptsReturn = True
        Me.TTarifa.BackColor = System.Drawing.SystemColors.Window
        Me.TTarifa.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TTarifa.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TTarifa.Location = New System.Drawing.Point(99, 56)
        Me.TTarifa.MaxLength = 0
        Me.TTarifa.Name = "TTarifa"
        Me.TTarifa.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TTarifa.Size = New System.Drawing.Size(56, 20)
        Me.TTarifa.TabIndex = 23
        Me.TTarifa.Tag = "T.TARIFA"
        '
        'BTarifa
        '
        Me.BTarifa.BackColor = System.Drawing.SystemColors.Control
        Me.BTarifa.Cursor = System.Windows.Forms.Cursors.Default
        Me.BTarifa.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BTarifa.Location = New System.Drawing.Point(158, 56)
        Me.BTarifa.Name = "BTarifa"
        Me.BTarifa.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BTarifa.Size = New System.Drawing.Size(33, 21)
        Me.BTarifa.TabIndex = 24
        Me.BTarifa.TabStop = False
        Me.BTarifa.Text = "..."
        Me.BTarifa.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BTarifa.UseVisualStyleBackColor = False
        '
        'TextBox40
        '
        Me.TextBox40.AcceptsReturn = True
        Me.TextBox40.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox40.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBox40.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextBox40.Location = New System.Drawing.Point(99, 122)
        Me.TextBox40.MaxLength = 0
        Me.TextBox40.Name = "TextBox40"
        Me.TextBox40.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox40.Size = New System.Drawing.Size(92, 20)
        Me.TextBox40.TabIndex = 27
        Me.TextBox40.Tag = "T.CLI_FACTURA"
        '
        'Label151
        '
        Me.Label151.AutoSize = True
        Me.Label151.BackColor = System.Drawing.Color.Transparent
        Me.Label151.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label151.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label151.Location = New System.Drawing.Point(9, 125)
        Me.Label151.Name = "Label151"
        Me.Label151.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label151.Size = New System.Drawing.Size(75, 13)
        Me.Label151.TabIndex = 26
        Me.Label151.Text = "Cliente factura"
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.Color.Transparent
        Me.Frame4.Controls.Add(Me.TextBox43)
        Me.Frame4.Controls.Add(Me.Label163)
        Me.Frame4.Controls.Add(Me.TextBox42)
        Me.Frame4.Controls.Add(Me.Label162)
        Me.Frame4.Controls.Add(Me.tdato_59)
        Me.Frame4.Controls.Add(Me.tdato_58)
        Me.Frame4.Controls.Add(Me.tdato_57)
        Me.Frame4.Controls.Add(Me.Label61)
        Me.Frame4.Controls.Add(Me.Label60)
        Me.Frame4.Controls.Add(Me.Label59)
        Me.Frame4.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Frame4.Location = New System.Drawing.Point(6, 215)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame4.Size = New System.Drawing.Size(216, 81)
        Me.Frame4.TabIndex = 1
        Me.Frame4.TabStop = False
        Me.Frame4.Text = "% Descuentos"
        '
        'TextBox43
        '
        Me.TextBox43.AcceptsReturn = True
        Me.TextBox43.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox43.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBox43.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextBox43.Location = New System.Drawing.Point(167, 37)
        Me.TextBox43.MaxLength = 0
        Me.TextBox43.Name = "TextBox43"
        Me.TextBox43.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox43.Size = New System.Drawing.Size(39, 20)
        Me.TextBox43.TabIndex = 9
        Me.TextBox43.Tag = "T.P_DTO_ESPECIAL"
        '
        'Label163
        '
        Me.Label163.AutoSize = True
        Me.Label163.BackColor = System.Drawing.Color.Transparent
        Me.Label163.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label163.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label163.Location = New System.Drawing.Point(101, 40)
        Me.Label163.Name = "Label163"
        Me.Label163.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label163.Size = New System.Drawing.Size(66, 13)
        Me.Label163.TabIndex = 8
        Me.Label163.Text = "Dto.especial"
        '
        'TextBox42
        '
        Me.TextBox42.AcceptsReturn = True
        Me.TextBox42.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox42.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBox42.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextBox42.Location = New System.Drawing.Point(167, 16)
        Me.TextBox42.MaxLength = 0
        Me.TextBox42.Name = "TextBox42"
        Me.TextBox42.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox42.Size = New System.Drawing.Size(39, 20)
        Me.TextBox42.TabIndex = 7
        Me.TextBox42.Tag = "T.P_DTO_PROMO"
        '
        'Label162
        '
        Me.Label162.AutoSize = True
        Me.Label162.BackColor = System.Drawing.Color.Transparent
        Me.Label162.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label162.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label162.Location = New System.Drawing.Point(101, 19)
        Me.Label162.Name = "Label162"
        Me.Label162.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label162.Size = New System.Drawing.Size(56, 13)
        Me.Label162.TabIndex = 6
        Me.Label162.Text = "Dto.promo"
        '
        'tdato_59
        '
        Me.tdato_59.AcceptsReturn = True
        Me.tdato_59.BackColor = System.Drawing.SystemColors.Window
        Me.tdato_59.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tdato_59.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tdato_59.Location = New System.Drawing.Point(58, 58)
        Me.tdato_59.MaxLength = 0
        Me.tdato_59.Name = "tdato_59"
        Me.tdato_59.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tdato_59.Size = New System.Drawing.Size(36, 20)
        Me.tdato_59.TabIndex = 5
        Me.tdato_59.Tag = "T.PORC_RAPPEL"
        '
        'tdato_58
        '
        Me.tdato_58.AcceptsReturn = True
        Me.tdato_58.BackColor = System.Drawing.SystemColors.Window
        Me.tdato_58.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tdato_58.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tdato_58.Location = New System.Drawing.Point(58, 37)
        Me.tdato_58.MaxLength = 0
        Me.tdato_58.Name = "tdato_58"
        Me.tdato_58.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tdato_58.Size = New System.Drawing.Size(36, 20)
        Me.tdato_58.TabIndex = 3
        Me.tdato_58.Tag = "T.PORC_DTO_PP"
        '
        'tdato_57
        '
        Me.tdato_57.AcceptsReturn = True
        Me.tdato_57.BackColor = System.Drawing.SystemColors.Window
        Me.tdato_57.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tdato_57.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tdato_57.Location = New System.Drawing.Point(58, 16)
        Me.tdato_57.MaxLength = 0
        Me.tdato_57.Name = "tdato_57"
        Me.tdato_57.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tdato_57.Size = New System.Drawing.Size(36, 20)
        Me.tdato_57.TabIndex = 1
        Me.tdato_57.Tag = "T.PORC_DESCUENTO"
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.BackColor = System.Drawing.Color.Transparent
        Me.Label61.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label61.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label61.Location = New System.Drawing.Point(4, 61)
        Me.Label61.Name = "Label61"
        Me.Label61.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label61.Size = New System.Drawing.Size(41, 13)
        Me.Label61.TabIndex = 4
        Me.Label61.Text = "Rappel"
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.BackColor = System.Drawing.Color.Transparent
        Me.Label60.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label60.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label60.Location = New System.Drawing.Point(4, 40)
        Me.Label60.Name = "Label60"
        Me.Label60.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label60.Size = New System.Drawing.Size(50, 13)
        Me.Label60.TabIndex = 2
        Me.Label60.Text = "Pronto p."
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.BackColor = System.Drawing.Color.Transparent
        Me.Label59.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label59.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label59.Location = New System.Drawing.Point(4, 19)
        Me.Label59.Name = "Label59"
        Me.Label59.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label59.Size = New System.Drawing.Size(53, 13)
        Me.Label59.TabIndex = 0
        Me.Label59.Text = "Comercial"
        '
        'LLTarifa
        '
        Me.LLTarifa.AutoSize = True
        Me.LLTarifa.BackColor = System.Drawing.Color.Transparent
        Me.LLTarifa.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LLTarifa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LLTarifa.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LLTarifa.Location = New System.Drawing.Point(30, 59)
        Me.LLTarifa.Name = "LLTarifa"
        Me.LLTarifa.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LLTarifa.Size = New System.Drawing.Size(34, 13)
        Me.LLTarifa.TabIndex = 22
        Me.LLTarifa.Text = "Tarifa"
        '
        'TFormaPago
        '
        Me.TFormaPago.AcceptsReturn = True
        Me.TFormaPago.BackColor = System.Drawing.SystemColors.Window
        Me.TFormaPago.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFormaPago.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFormaPago.Location = New System.Drawing.Point(99, 78)
        Me.TFormaPago.MaxLength = 0
        Me.TFormaPago.Name = "TFormaPago"
        Me.TFormaPago.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFormaPago.Size = New System.Drawing.Size(56, 20)
        Me.TFormaPago.TabIndex = 15
        Me.TFormaPago.Tag = "T.FORMA_PAGO"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.BackColor = System.Drawing.Color.Transparent
        Me.Label35.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label35.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label35.Location = New System.Drawing.Point(30, 82)
        Me.Label35.Name = "Label35"
        Me.Label35.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label35.Size = New System.Drawing.Size(63, 13)
        Me.Label35.TabIndex = 14
        Me.Label35.Text = "Forma pago"
        '
        'BFormaPago
        '
        Me.BFormaPago.BackColor = System.Drawing.SystemColors.Control
        Me.BFormaPago.Cursor = System.Windows.Forms.Cursors.Default
        Me.BFormaPago.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFormaPago.Location = New System.Drawing.Point(158, 78)
        Me.BFormaPago.Name = "BFormaPago"
        Me.BFormaPago.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BFormaPago.Size = New System.Drawing.Size(33, 21)
        Me.BFormaPago.TabIndex = 16
        Me.BFormaPago.TabStop = False
        Me.BFormaPago.Text = "..."
        Me.BFormaPago.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BFormaPago.UseVisualStyleBackColor = False
        '
        'tdato_42
        '
        Me.tdato_42.AcceptsReturn = True
        Me.tdato_42.BackColor = System.Drawing.SystemColors.Window
        Me.tdato_42.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tdato_42.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tdato_42.Location = New System.Drawing.Point(99, 100)
        Me.tdato_42.MaxLength = 0
        Me.tdato_42.Name = "tdato_42"
        Me.tdato_42.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tdato_42.Size = New System.Drawing.Size(92, 20)
        Me.tdato_42.TabIndex = 18
        Me.tdato_42.Tag = "T.DIA_PAGO"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.BackColor = System.Drawing.Color.Transparent
        Me.Label44.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label44.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label44.Location = New System.Drawing.Point(30, 103)
        Me.Label44.Name = "Label44"
        Me.Label44.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label44.Size = New System.Drawing.Size(52, 13)
        Me.Label44.TabIndex = 17
        Me.Label44.Text = "Día pago"
        '
        'LTarifa
        '
        Me.LTarifa.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LTarifa.BackColor = System.Drawing.Color.Transparent
        Me.LTarifa.Cursor = System.Windows.Forms.Cursors.Default
        Me.LTarifa.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LTarifa.Location = New System.Drawing.Point(193, 58)
        Me.LTarifa.Name = "LTarifa"
        Me.LTarifa.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LTarifa.Size = New System.Drawing.Size(47, 16)
        Me.LTarifa.TabIndex = 26
        '
        'Label167
        '
        Me.Label167.AutoSize = True
        Me.Label167.BackColor = System.Drawing.Color.Transparent
        Me.Label167.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label167.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label167.Location = New System.Drawing.Point(548, 240)
        Me.Label167.Name = "Label167"
        Me.Label167.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label167.Size = New System.Drawing.Size(120, 13)
        Me.Label167.TabIndex = 30
        Me.Label167.Text = "Ficha calidad recepción"
        '
        'TAlbCFichaCalidad
        '
        Me.TAlbCFichaCalidad.AcceptsReturn = True
        Me.TAlbCFichaCalidad.BackColor = System.Drawing.SystemColors.Window
        Me.TAlbCFichaCalidad.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TAlbCFichaCalidad.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TAlbCFichaCalidad.Location = New System.Drawing.Point(547, 256)
        Me.TAlbCFichaCalidad.MaxLength = 0
        Me.TAlbCFichaCalidad.Name = "TAlbCFichaCalidad"
        Me.TAlbCFichaCalidad.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TAlbCFichaCalidad.Size = New System.Drawing.Size(89, 20)
        Me.TAlbCFichaCalidad.TabIndex = 31
        Me.TAlbCFichaCalidad.Tag = "T.ALBC_FICHA_CALIDAD"
        '
        'BAlbCFichaCalidad
        '
        Me.BAlbCFichaCalidad.BackColor = System.Drawing.SystemColors.Control
        Me.BAlbCFichaCalidad.Cursor = System.Windows.Forms.Cursors.Default
        Me.BAlbCFichaCalidad.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BAlbCFichaCalidad.Location = New System.Drawing.Point(636, 256)
        Me.BAlbCFichaCalidad.Name = "BAlbCFichaCalidad"
        Me.BAlbCFichaCalidad.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BAlbCFichaCalidad.Size = New System.Drawing.Size(33, 21)
        Me.BAlbCFichaCalidad.TabIndex = 32
        Me.BAlbCFichaCalidad.TabStop = False
        Me.BAlbCFichaCalidad.Text = "..."
        Me.BAlbCFichaCalidad.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BAlbCFichaCalidad.UseVisualStyleBackColor = False
        '
        'TTarifaLista
        '
        Me.TTarifaLista.AcceptsReturn = True
        Me.TTarifaLista.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TTarifaLista.BackColor = System.Drawing.SystemColors.Window
        Me.TTarifaLista.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TTarifaLista.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TTarifaLista.Location = New System.Drawing.Point(-5213, 294)
        Me.TTarifaLista.MaxLength = 0
        Me.TTarifaLista.Name = "TTarifaLista"
        Me.TTarifaLista.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TTarifaLista.Size = New System.Drawing.Size(91, 20)
        Me.TTarifaLista.TabIndex = 28
        Me.TTarifaLista.Tag = "T.TARIFA_LISTA"
        Me.TTarifaLista.Visible = False
        '
        'Label166
        '
        Me.Label166.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label166.AutoSize = True
        Me.Label166.BackColor = System.Drawing.Color.Transparent
        Me.Label166.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label166.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label166.Location = New System.Drawing.Point(-5213, 280)
        Me.Label166.Name = "Label166"
        Me.Label166.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label166.Size = New System.Drawing.Size(162, 13)
        Me.Label166.TabIndex = 27
        Me.Label166.Text = "Seleccionar precios de las tarifas"
        Me.Label166.Visible = False
        '
        'BTarifaLista
        '
        Me.BTarifaLista.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BTarifaLista.BackColor = System.Drawing.SystemColors.Control
        Me.BTarifaLista.Cursor = System.Windows.Forms.Cursors.Default
        Me.BTarifaLista.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BTarifaLista.Location = New System.Drawing.Point(-5122, 294)
        Me.BTarifaLista.Name = "BTarifaLista"
        Me.BTarifaLista.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BTarifaLista.Size = New System.Drawing.Size(33, 21)
        Me.BTarifaLista.TabIndex = 29
        Me.BTarifaLista.TabStop = False
        Me.BTarifaLista.Text = "..."
        Me.BTarifaLista.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BTarifaLista.UseVisualStyleBackColor = False
        Me.BTarifaLista.Visible = False
        '
        'BLiqMatanza
        '
        Me.BLiqMatanza.Location = New System.Drawing.Point(541, 146)
        Me.BLiqMatanza.Name = "BLiqMatanza"
        Me.BLiqMatanza.Size = New System.Drawing.Size(152, 23)
        Me.BLiqMatanza.TabIndex = 25
        Me.BLiqMatanza.Text = "Liquidaciones de matanza"
        Me.BLiqMatanza.UseVisualStyleBackColor = True
        '
        'Label195
        '
        Me.Label195.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label195.BackColor = System.Drawing.Color.Transparent
        Me.Label195.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label195.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label195.Location = New System.Drawing.Point(513, 188)
        Me.Label195.Name = "Label195"
        Me.Label195.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label195.Size = New System.Drawing.Size(101, 21)
        Me.Label195.TabIndex = 30
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.BackColor = System.Drawing.Color.Transparent
        Me.Label57.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label57.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label57.Location = New System.Drawing.Point(526, 20)
        Me.Label57.Name = "Label57"
        Me.Label57.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label57.Size = New System.Drawing.Size(46, 13)
        Me.Label57.TabIndex = 0
        Me.Label57.Text = "Moneda"
        '
        'TabCliente
        '
        Me.TabCliente.Controls.Add(Me.TabCCliente)
        Me.TabCliente.Location = New System.Drawing.Point(4, 22)
        Me.TabCliente.Name = "TabCliente"
        Me.TabCliente.Padding = New System.Windows.Forms.Padding(4)
        Me.TabCliente.Size = New System.Drawing.Size(827, 351)
        Me.TabCliente.TabIndex = 6
        Me.TabCliente.Text = "Cliente"
        Me.TabCliente.UseVisualStyleBackColor = True
        '
        'TabCCliente
        '
        Me.TabCCliente.Controls.Add(Me.TabPrincipal)
        Me.TabCCliente.Controls.Add(Me.TabCredito)
        Me.TabCCliente.Controls.Add(Me.TabAlarmas)
        Me.TabCCliente.Controls.Add(Me.TabEdi)
        Me.TabCCliente.Controls.Add(Me.TabObservaciones)
        Me.TabCCliente.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabCCliente.Location = New System.Drawing.Point(4, 4)
        Me.TabCCliente.Name = "TabCCliente"
        Me.TabCCliente.SelectedIndex = 0
        Me.TabCCliente.Size = New System.Drawing.Size(819, 343)
        Me.TabCCliente.TabIndex = 0
        '
        'TabPrincipal
        '
        Me.TabPrincipal.Controls.Add(Me.GroupBox1)
        Me.TabPrincipal.Location = New System.Drawing.Point(4, 22)
        Me.TabPrincipal.Name = "TabPrincipal"
        Me.TabPrincipal.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPrincipal.Size = New System.Drawing.Size(811, 317)
        Me.TabPrincipal.TabIndex = 0
        Me.TabPrincipal.Text = "Principal"
        Me.TabPrincipal.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.BTarifaPVP)
        Me.GroupBox1.Controls.Add(Me.TTarifaPVP)
        Me.GroupBox1.Controls.Add(Me.LTarifaPVP)
        Me.GroupBox1.Controls.Add(Me.Label219)
        Me.GroupBox1.Controls.Add(Me.SL_LineasCalculadas)
        Me.GroupBox1.Controls.Add(Me.TextBox69)
        Me.GroupBox1.Controls.Add(Me.Label218)
        Me.GroupBox1.Controls.Add(Me.TRefContratoAlim)
        Me.GroupBox1.Controls.Add(Me.ChTieneContratoAlimentario)
        Me.GroupBox1.Controls.Add(Me.ChRequiereContratoAlimentario)
        Me.GroupBox1.Controls.Add(Me.Label215)
        Me.GroupBox1.Controls.Add(Me.TextBox67)
        Me.GroupBox1.Controls.Add(Me.ChAplicarTasasInterporc)
        Me.GroupBox1.Controls.Add(Me.TextBox41)
        Me.GroupBox1.Controls.Add(Me.Label172)
        Me.GroupBox1.Controls.Add(Me.TAgencia)
        Me.GroupBox1.Controls.Add(Me.BAgencia)
        Me.GroupBox1.Controls.Add(Me.Label138)
        Me.GroupBox1.Controls.Add(Me.TextBox44)
        Me.GroupBox1.Controls.Add(Me.Label164)
        Me.GroupBox1.Controls.Add(Me.TTipoFacturacion)
        Me.GroupBox1.Controls.Add(Me.tdato_54)
        Me.GroupBox1.Controls.Add(Me.ChDato_1)
        Me.GroupBox1.Controls.Add(Me.Label56)
        Me.GroupBox1.Controls.Add(Me.GroupBox3)
        Me.GroupBox1.Controls.Add(Me.ChDato_0)
        Me.GroupBox1.Controls.Add(Me.BTipoFacturacion)
        Me.GroupBox1.Controls.Add(Me.Label45)
        Me.GroupBox1.Controls.Add(Me.Frame3)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(811, 317)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'BTarifaPVP
        '
        Me.BTarifaPVP.BackColor = System.Drawing.SystemColors.Control
        Me.BTarifaPVP.Cursor = System.Windows.Forms.Cursors.Default
        Me.BTarifaPVP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BTarifaPVP.Location = New System.Drawing.Point(397, 18)
        Me.BTarifaPVP.Name = "BTarifaPVP"
        Me.BTarifaPVP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BTarifaPVP.Size = New System.Drawing.Size(33, 21)
        Me.BTarifaPVP.TabIndex = 300
        Me.BTarifaPVP.TabStop = False
        Me.BTarifaPVP.Text = "..."
        Me.BTarifaPVP.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BTarifaPVP.UseVisualStyleBackColor = False
        '
        'TTarifaPVP
        '
        Me.TTarifaPVP.AcceptsReturn = True
        Me.TTarifaPVP.BackColor = System.Drawing.SystemColors.Window
        Me.TTarifaPVP.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TTarifaPVP.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TTarifaPVP.Location = New System.Drawing.Point(301, 19)
        Me.TTarifaPVP.MaxLength = 0
        Me.TTarifaPVP.Name = "TTarifaPVP"
        Me.TTarifaPVP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TTarifaPVP.Size = New System.Drawing.Size(95, 20)
        Me.TTarifaPVP.TabIndex = 299
        Me.TTarifaPVP.Tag = "T.TarifaPVP"
        '
        'LTarifaPVP
        '
        Me.LTarifaPVP.AutoSize = True
        Me.LTarifaPVP.BackColor = System.Drawing.Color.Transparent
        Me.LTarifaPVP.Cursor = System.Windows.Forms.Cursors.Default
        Me.LTarifaPVP.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LTarifaPVP.Location = New System.Drawing.Point(241, 22)
        Me.LTarifaPVP.Name = "LTarifaPVP"
        Me.LTarifaPVP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LTarifaPVP.Size = New System.Drawing.Size(58, 13)
        Me.LTarifaPVP.TabIndex = 298
        Me.LTarifaPVP.Text = "Tarifa PVP"
        '
        'Label219
        '
        Me.Label219.AutoSize = True
        Me.Label219.BackColor = System.Drawing.Color.Transparent
        Me.Label219.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label219.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label219.Location = New System.Drawing.Point(11, 245)
        Me.Label219.Name = "Label219"
        Me.Label219.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label219.Size = New System.Drawing.Size(94, 13)
        Me.Label219.TabIndex = 294
        Me.Label219.Text = "Líneas calculadas"
        '
        'SL_LineasCalculadas
        '
        Me.SL_LineasCalculadas.Location = New System.Drawing.Point(111, 242)
        Me.SL_LineasCalculadas.Name = "SL_LineasCalculadas"
        Me.SL_LineasCalculadas.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.SL_LineasCalculadas.Properties.PopupView = Me.GridView8
        Me.SL_LineasCalculadas.Size = New System.Drawing.Size(193, 20)
        Me.SL_LineasCalculadas.TabIndex = 293
        Me.SL_LineasCalculadas.Tag = "CodLineaCalc"
        '
        'GridView8
        '
        Me.GridView8.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView8.Name = "GridView8"
        Me.GridView8.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView8.OptionsView.ShowGroupPanel = False
        '
        'TextBox69
        '
        Me.TextBox69.AcceptsReturn = True
        Me.TextBox69.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox69.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBox69.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextBox69.Location = New System.Drawing.Point(473, 227)
        Me.TextBox69.MaxLength = 0
        Me.TextBox69.Name = "TextBox69"
        Me.TextBox69.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox69.Size = New System.Drawing.Size(200, 20)
        Me.TextBox69.TabIndex = 44
        Me.TextBox69.Tag = "T.CERTIFICACION_SAE"
        '
        'Label218
        '
        Me.Label218.AutoSize = True
        Me.Label218.BackColor = System.Drawing.Color.Transparent
        Me.Label218.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label218.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label218.Location = New System.Drawing.Point(383, 230)
        Me.Label218.Name = "Label218"
        Me.Label218.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label218.Size = New System.Drawing.Size(89, 13)
        Me.Label218.TabIndex = 43
        Me.Label218.Text = "Certificación SAE"
        '
        'TRefContratoAlim
        '
        Me.TRefContratoAlim.AcceptsReturn = True
        Me.TRefContratoAlim.BackColor = System.Drawing.SystemColors.Window
        Me.TRefContratoAlim.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TRefContratoAlim.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TRefContratoAlim.Location = New System.Drawing.Point(473, 192)
        Me.TRefContratoAlim.MaxLength = 0
        Me.TRefContratoAlim.Name = "TRefContratoAlim"
        Me.TRefContratoAlim.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TRefContratoAlim.Size = New System.Drawing.Size(200, 20)
        Me.TRefContratoAlim.TabIndex = 42
        Me.TRefContratoAlim.Tag = "T.REF_CONTRATO_ALIM"
        '
        'ChTieneContratoAlimentario
        '
        Me.ChTieneContratoAlimentario.AutoSize = True
        Me.ChTieneContratoAlimentario.BackColor = System.Drawing.Color.Transparent
        Me.ChTieneContratoAlimentario.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChTieneContratoAlimentario.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChTieneContratoAlimentario.Location = New System.Drawing.Point(319, 194)
        Me.ChTieneContratoAlimentario.Name = "ChTieneContratoAlimentario"
        Me.ChTieneContratoAlimentario.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChTieneContratoAlimentario.Size = New System.Drawing.Size(148, 17)
        Me.ChTieneContratoAlimentario.TabIndex = 41
        Me.ChTieneContratoAlimentario.Tag = "T.CH_TIENE_CONTRATO_ALIM"
        Me.ChTieneContratoAlimentario.Text = "Tiene contrato alimentario"
        Me.ChTieneContratoAlimentario.UseVisualStyleBackColor = False
        '
        'ChRequiereContratoAlimentario
        '
        Me.ChRequiereContratoAlimentario.AutoSize = True
        Me.ChRequiereContratoAlimentario.BackColor = System.Drawing.Color.Transparent
        Me.ChRequiereContratoAlimentario.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChRequiereContratoAlimentario.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChRequiereContratoAlimentario.Location = New System.Drawing.Point(319, 172)
        Me.ChRequiereContratoAlimentario.Name = "ChRequiereContratoAlimentario"
        Me.ChRequiereContratoAlimentario.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChRequiereContratoAlimentario.Size = New System.Drawing.Size(164, 17)
        Me.ChRequiereContratoAlimentario.TabIndex = 40
        Me.ChRequiereContratoAlimentario.Tag = "T.CH_REQ_CONTRATO_ALIM"
        Me.ChRequiereContratoAlimentario.Text = "Requiere contrato alimentario"
        Me.ChRequiereContratoAlimentario.UseVisualStyleBackColor = False
        '
        'Label215
        '
        Me.Label215.AutoSize = True
        Me.Label215.BackColor = System.Drawing.Color.Transparent
        Me.Label215.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label215.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label215.Location = New System.Drawing.Point(470, 93)
        Me.Label215.Name = "Label215"
        Me.Label215.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label215.Size = New System.Drawing.Size(72, 13)
        Me.Label215.TabIndex = 38
        Me.Label215.Text = "Serie facturas"
        '
        'TextBox67
        '
        Me.TextBox67.AcceptsReturn = True
        Me.TextBox67.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox67.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBox67.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextBox67.Location = New System.Drawing.Point(545, 90)
        Me.TextBox67.MaxLength = 0
        Me.TextBox67.Name = "TextBox67"
        Me.TextBox67.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox67.Size = New System.Drawing.Size(49, 20)
        Me.TextBox67.TabIndex = 39
        Me.TextBox67.Tag = "T.SERIE_FRAV"
        '
        'ChAplicarTasasInterporc
        '
        Me.ChAplicarTasasInterporc.AutoSize = True
        Me.ChAplicarTasasInterporc.BackColor = System.Drawing.Color.Transparent
        Me.ChAplicarTasasInterporc.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChAplicarTasasInterporc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChAplicarTasasInterporc.Location = New System.Drawing.Point(19, 217)
        Me.ChAplicarTasasInterporc.Name = "ChAplicarTasasInterporc"
        Me.ChAplicarTasasInterporc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChAplicarTasasInterporc.Size = New System.Drawing.Size(131, 17)
        Me.ChAplicarTasasInterporc.TabIndex = 37
        Me.ChAplicarTasasInterporc.Tag = "T.CH_APLICAR_TASAS_INTERPORC"
        Me.ChAplicarTasasInterporc.Text = "Aplicar tasas Interporc"
        Me.ChAplicarTasasInterporc.UseVisualStyleBackColor = False
        '
        'TextBox41
        '
        Me.TextBox41.AcceptsReturn = True
        Me.TextBox41.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox41.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBox41.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextBox41.Location = New System.Drawing.Point(223, 194)
        Me.TextBox41.MaxLength = 0
        Me.TextBox41.Name = "TextBox41"
        Me.TextBox41.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox41.Size = New System.Drawing.Size(49, 20)
        Me.TextBox41.TabIndex = 36
        Me.TextBox41.Tag = "T.ORDEN_PDA"
        '
        'Label172
        '
        Me.Label172.AutoSize = True
        Me.Label172.BackColor = System.Drawing.Color.Transparent
        Me.Label172.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label172.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label172.Location = New System.Drawing.Point(151, 197)
        Me.Label172.Name = "Label172"
        Me.Label172.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label172.Size = New System.Drawing.Size(61, 13)
        Me.Label172.TabIndex = 35
        Me.Label172.Text = "Orden PDA"
        '
        'TAgencia
        '
        Me.TAgencia.AcceptsReturn = True
        Me.TAgencia.BackColor = System.Drawing.SystemColors.Window
        Me.TAgencia.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TAgencia.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TAgencia.Location = New System.Drawing.Point(545, 116)
        Me.TAgencia.MaxLength = 0
        Me.TAgencia.Name = "TAgencia"
        Me.TAgencia.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TAgencia.Size = New System.Drawing.Size(49, 20)
        Me.TAgencia.TabIndex = 33
        Me.TAgencia.Tag = "T.AGENCIA"
        '
        'BAgencia
        '
        Me.BAgencia.BackColor = System.Drawing.SystemColors.Control
        Me.BAgencia.Cursor = System.Windows.Forms.Cursors.Default
        Me.BAgencia.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BAgencia.Location = New System.Drawing.Point(595, 116)
        Me.BAgencia.Name = "BAgencia"
        Me.BAgencia.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BAgencia.Size = New System.Drawing.Size(33, 21)
        Me.BAgencia.TabIndex = 34
        Me.BAgencia.TabStop = False
        Me.BAgencia.Text = "..."
        Me.BAgencia.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BAgencia.UseVisualStyleBackColor = False
        '
        'Label138
        '
        Me.Label138.AutoSize = True
        Me.Label138.BackColor = System.Drawing.Color.Transparent
        Me.Label138.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label138.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label138.Location = New System.Drawing.Point(492, 119)
        Me.Label138.Name = "Label138"
        Me.Label138.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label138.Size = New System.Drawing.Size(46, 13)
        Me.Label138.TabIndex = 32
        Me.Label138.Text = "Agencia"
        '
        'TextBox44
        '
        Me.TextBox44.AcceptsReturn = True
        Me.TextBox44.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox44.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBox44.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextBox44.Location = New System.Drawing.Point(545, 66)
        Me.TextBox44.MaxLength = 0
        Me.TextBox44.Name = "TextBox44"
        Me.TextBox44.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox44.Size = New System.Drawing.Size(49, 20)
        Me.TextBox44.TabIndex = 31
        Me.TextBox44.Tag = "T.SERIE_ALBV"
        '
        'Label164
        '
        Me.Label164.AutoSize = True
        Me.Label164.BackColor = System.Drawing.Color.Transparent
        Me.Label164.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label164.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label164.Location = New System.Drawing.Point(444, 70)
        Me.Label164.Name = "Label164"
        Me.Label164.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label164.Size = New System.Drawing.Size(95, 13)
        Me.Label164.TabIndex = 30
        Me.Label164.Text = "Serie de albaranes"
        '
        'TTipoFacturacion
        '
        Me.TTipoFacturacion.AcceptsReturn = True
        Me.TTipoFacturacion.BackColor = System.Drawing.SystemColors.Window
        Me.TTipoFacturacion.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TTipoFacturacion.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TTipoFacturacion.Location = New System.Drawing.Point(117, 19)
        Me.TTipoFacturacion.MaxLength = 0
        Me.TTipoFacturacion.Name = "TTipoFacturacion"
        Me.TTipoFacturacion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TTipoFacturacion.Size = New System.Drawing.Size(49, 20)
        Me.TTipoFacturacion.TabIndex = 20
        Me.TTipoFacturacion.Tag = "T.COD_TIPFAC"
        '
        'tdato_54
        '
        Me.tdato_54.AcceptsReturn = True
        Me.tdato_54.BackColor = System.Drawing.SystemColors.Window
        Me.tdato_54.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tdato_54.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tdato_54.Location = New System.Drawing.Point(223, 169)
        Me.tdato_54.MaxLength = 0
        Me.tdato_54.Name = "tdato_54"
        Me.tdato_54.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tdato_54.Size = New System.Drawing.Size(49, 20)
        Me.tdato_54.TabIndex = 6
        Me.tdato_54.Tag = "T.COD_VERDE"
        '
        'ChDato_1
        '
        Me.ChDato_1.AutoSize = True
        Me.ChDato_1.BackColor = System.Drawing.Color.Transparent
        Me.ChDato_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChDato_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChDato_1.Location = New System.Drawing.Point(19, 194)
        Me.ChDato_1.Name = "ChDato_1"
        Me.ChDato_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChDato_1.Size = New System.Drawing.Size(86, 17)
        Me.ChDato_1.TabIndex = 7
        Me.ChDato_1.Tag = "T.CH_APLICAR_TASAS"
        Me.ChDato_1.Text = "Aplicar tasas"
        Me.ChDato_1.UseVisualStyleBackColor = False
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.BackColor = System.Drawing.Color.Transparent
        Me.Label56.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label56.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label56.Location = New System.Drawing.Point(151, 172)
        Me.Label56.Name = "Label56"
        Me.Label56.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label56.Size = New System.Drawing.Size(65, 13)
        Me.Label56.TabIndex = 5
        Me.Label56.Text = "Punto verde"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.TAgente)
        Me.GroupBox3.Controls.Add(Me.BAgente)
        Me.GroupBox3.Controls.Add(Me.Label33)
        Me.GroupBox3.Controls.Add(Me.Label91)
        Me.GroupBox3.Controls.Add(Me.BAgente2)
        Me.GroupBox3.Controls.Add(Me.TAgente2)
        Me.GroupBox3.Controls.Add(Me.Label92)
        Me.GroupBox3.Controls.Add(Me.BAgente3)
        Me.GroupBox3.Controls.Add(Me.Label90)
        Me.GroupBox3.Controls.Add(Me.TComInterno)
        Me.GroupBox3.Controls.Add(Me.TAgente3)
        Me.GroupBox3.Controls.Add(Me.BComInterno)
        Me.GroupBox3.Location = New System.Drawing.Point(19, 50)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(184, 105)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Representantes"
        '
        'TAgente
        '
        Me.TAgente.AcceptsReturn = True
        Me.TAgente.BackColor = System.Drawing.SystemColors.Window
        Me.TAgente.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TAgente.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TAgente.Location = New System.Drawing.Point(98, 14)
        Me.TAgente.MaxLength = 0
        Me.TAgente.Name = "TAgente"
        Me.TAgente.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TAgente.Size = New System.Drawing.Size(49, 20)
        Me.TAgente.TabIndex = 4
        Me.TAgente.Tag = "T.AGENTE"
        '
        'BAgente
        '
        Me.BAgente.BackColor = System.Drawing.SystemColors.Control
        Me.BAgente.Cursor = System.Windows.Forms.Cursors.Default
        Me.BAgente.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BAgente.Location = New System.Drawing.Point(147, 14)
        Me.BAgente.Name = "BAgente"
        Me.BAgente.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BAgente.Size = New System.Drawing.Size(33, 21)
        Me.BAgente.TabIndex = 5
        Me.BAgente.TabStop = False
        Me.BAgente.Text = "..."
        Me.BAgente.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BAgente.UseVisualStyleBackColor = False
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.BackColor = System.Drawing.Color.Transparent
        Me.Label33.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label33.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label33.Location = New System.Drawing.Point(50, 17)
        Me.Label33.Name = "Label33"
        Me.Label33.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label33.Size = New System.Drawing.Size(41, 13)
        Me.Label33.TabIndex = 3
        Me.Label33.Text = "Agente"
        '
        'Label91
        '
        Me.Label91.AutoSize = True
        Me.Label91.BackColor = System.Drawing.Color.Transparent
        Me.Label91.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label91.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label91.Location = New System.Drawing.Point(44, 39)
        Me.Label91.Name = "Label91"
        Me.Label91.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label91.Size = New System.Drawing.Size(47, 13)
        Me.Label91.TabIndex = 6
        Me.Label91.Text = "Agente2"
        '
        'BAgente2
        '
        Me.BAgente2.BackColor = System.Drawing.SystemColors.Control
        Me.BAgente2.Cursor = System.Windows.Forms.Cursors.Default
        Me.BAgente2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BAgente2.Location = New System.Drawing.Point(147, 35)
        Me.BAgente2.Name = "BAgente2"
        Me.BAgente2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BAgente2.Size = New System.Drawing.Size(33, 21)
        Me.BAgente2.TabIndex = 8
        Me.BAgente2.TabStop = False
        Me.BAgente2.Text = "..."
        Me.BAgente2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BAgente2.UseVisualStyleBackColor = False
        '
        'TAgente2
        '
        Me.TAgente2.AcceptsReturn = True
        Me.TAgente2.BackColor = System.Drawing.SystemColors.Window
        Me.TAgente2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TAgente2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TAgente2.Location = New System.Drawing.Point(98, 35)
        Me.TAgente2.MaxLength = 0
        Me.TAgente2.Name = "TAgente2"
        Me.TAgente2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TAgente2.Size = New System.Drawing.Size(49, 20)
        Me.TAgente2.TabIndex = 7
        Me.TAgente2.Tag = "T.AGENTE2"
        '
        'Label92
        '
        Me.Label92.AutoSize = True
        Me.Label92.BackColor = System.Drawing.Color.Transparent
        Me.Label92.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label92.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label92.Location = New System.Drawing.Point(44, 60)
        Me.Label92.Name = "Label92"
        Me.Label92.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label92.Size = New System.Drawing.Size(47, 13)
        Me.Label92.TabIndex = 9
        Me.Label92.Text = "Agente3"
        '
        'BAgente3
        '
        Me.BAgente3.BackColor = System.Drawing.SystemColors.Control
        Me.BAgente3.Cursor = System.Windows.Forms.Cursors.Default
        Me.BAgente3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BAgente3.Location = New System.Drawing.Point(147, 56)
        Me.BAgente3.Name = "BAgente3"
        Me.BAgente3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BAgente3.Size = New System.Drawing.Size(33, 21)
        Me.BAgente3.TabIndex = 11
        Me.BAgente3.TabStop = False
        Me.BAgente3.Text = "..."
        Me.BAgente3.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BAgente3.UseVisualStyleBackColor = False
        '
        'Label90
        '
        Me.Label90.AutoSize = True
        Me.Label90.BackColor = System.Drawing.Color.Transparent
        Me.Label90.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label90.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label90.Location = New System.Drawing.Point(4, 81)
        Me.Label90.Name = "Label90"
        Me.Label90.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label90.Size = New System.Drawing.Size(88, 13)
        Me.Label90.TabIndex = 0
        Me.Label90.Text = "Comercial interno"
        '
        'TComInterno
        '
        Me.TComInterno.AcceptsReturn = True
        Me.TComInterno.BackColor = System.Drawing.SystemColors.Window
        Me.TComInterno.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TComInterno.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TComInterno.Location = New System.Drawing.Point(98, 77)
        Me.TComInterno.MaxLength = 0
        Me.TComInterno.Name = "TComInterno"
        Me.TComInterno.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TComInterno.Size = New System.Drawing.Size(49, 20)
        Me.TComInterno.TabIndex = 1
        Me.TComInterno.Tag = "T.COMERCIAL_INT"
        '
        'TAgente3
        '
        Me.TAgente3.AcceptsReturn = True
        Me.TAgente3.BackColor = System.Drawing.SystemColors.Window
        Me.TAgente3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TAgente3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TAgente3.Location = New System.Drawing.Point(98, 56)
        Me.TAgente3.MaxLength = 0
        Me.TAgente3.Name = "TAgente3"
        Me.TAgente3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TAgente3.Size = New System.Drawing.Size(49, 20)
        Me.TAgente3.TabIndex = 10
        Me.TAgente3.Tag = "T.AGENTE3"
        '
        'BComInterno
        '
        Me.BComInterno.BackColor = System.Drawing.SystemColors.Control
        Me.BComInterno.Cursor = System.Windows.Forms.Cursors.Default
        Me.BComInterno.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BComInterno.Location = New System.Drawing.Point(147, 77)
        Me.BComInterno.Name = "BComInterno"
        Me.BComInterno.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BComInterno.Size = New System.Drawing.Size(33, 21)
        Me.BComInterno.TabIndex = 2
        Me.BComInterno.TabStop = False
        Me.BComInterno.Text = "..."
        Me.BComInterno.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BComInterno.UseVisualStyleBackColor = False
        '
        'ChDato_0
        '
        Me.ChDato_0.AutoSize = True
        Me.ChDato_0.BackColor = System.Drawing.Color.Transparent
        Me.ChDato_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChDato_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChDato_0.Location = New System.Drawing.Point(19, 171)
        Me.ChDato_0.Name = "ChDato_0"
        Me.ChDato_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChDato_0.Size = New System.Drawing.Size(117, 17)
        Me.ChDato_0.TabIndex = 4
        Me.ChDato_0.Tag = "T.CH_CONTROL_ENVASES"
        Me.ChDato_0.Text = "Control de envases"
        Me.ChDato_0.UseVisualStyleBackColor = False
        '
        'BTipoFacturacion
        '
        Me.BTipoFacturacion.BackColor = System.Drawing.SystemColors.Control
        Me.BTipoFacturacion.Cursor = System.Windows.Forms.Cursors.Default
        Me.BTipoFacturacion.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BTipoFacturacion.Location = New System.Drawing.Point(166, 19)
        Me.BTipoFacturacion.Name = "BTipoFacturacion"
        Me.BTipoFacturacion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BTipoFacturacion.Size = New System.Drawing.Size(33, 21)
        Me.BTipoFacturacion.TabIndex = 21
        Me.BTipoFacturacion.TabStop = False
        Me.BTipoFacturacion.Text = "..."
        Me.BTipoFacturacion.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BTipoFacturacion.UseVisualStyleBackColor = False
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.BackColor = System.Drawing.Color.Transparent
        Me.Label45.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label45.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label45.Location = New System.Drawing.Point(27, 22)
        Me.Label45.Name = "Label45"
        Me.Label45.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label45.Size = New System.Drawing.Size(84, 13)
        Me.Label45.TabIndex = 19
        Me.Label45.Text = "Tipo facturación"
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.Color.Transparent
        Me.Frame3.Controls.Add(Me.BFmtTarifa)
        Me.Frame3.Controls.Add(Me.BFmtFraV)
        Me.Frame3.Controls.Add(Me.BFmtAlbVII)
        Me.Frame3.Controls.Add(Me.BFmtAlbV)
        Me.Frame3.Controls.Add(Me.TFmtTarifa)
        Me.Frame3.Controls.Add(Me.TFmtFraV)
        Me.Frame3.Controls.Add(Me.TFmtAlbVII)
        Me.Frame3.Controls.Add(Me.TFmtAlbV)
        Me.Frame3.Controls.Add(Me.Label53)
        Me.Frame3.Controls.Add(Me.Label52)
        Me.Frame3.Controls.Add(Me.Label51)
        Me.Frame3.Controls.Add(Me.Label50)
        Me.Frame3.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Frame3.Location = New System.Drawing.Point(223, 50)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame3.Size = New System.Drawing.Size(213, 105)
        Me.Frame3.TabIndex = 0
        Me.Frame3.TabStop = False
        Me.Frame3.Text = "Formatos específicos"
        '
        'BFmtTarifa
        '
        Me.BFmtTarifa.BackColor = System.Drawing.SystemColors.Control
        Me.BFmtTarifa.Cursor = System.Windows.Forms.Cursors.Default
        Me.BFmtTarifa.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFmtTarifa.Location = New System.Drawing.Point(175, 79)
        Me.BFmtTarifa.Name = "BFmtTarifa"
        Me.BFmtTarifa.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BFmtTarifa.Size = New System.Drawing.Size(33, 21)
        Me.BFmtTarifa.TabIndex = 11
        Me.BFmtTarifa.TabStop = False
        Me.BFmtTarifa.Text = "..."
        Me.BFmtTarifa.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BFmtTarifa.UseVisualStyleBackColor = False
        '
        'BFmtFraV
        '
        Me.BFmtFraV.BackColor = System.Drawing.SystemColors.Control
        Me.BFmtFraV.Cursor = System.Windows.Forms.Cursors.Default
        Me.BFmtFraV.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFmtFraV.Location = New System.Drawing.Point(175, 57)
        Me.BFmtFraV.Name = "BFmtFraV"
        Me.BFmtFraV.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BFmtFraV.Size = New System.Drawing.Size(33, 21)
        Me.BFmtFraV.TabIndex = 10
        Me.BFmtFraV.TabStop = False
        Me.BFmtFraV.Text = "..."
        Me.BFmtFraV.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BFmtFraV.UseVisualStyleBackColor = False
        '
        'BFmtAlbVII
        '
        Me.BFmtAlbVII.BackColor = System.Drawing.SystemColors.Control
        Me.BFmtAlbVII.Cursor = System.Windows.Forms.Cursors.Default
        Me.BFmtAlbVII.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFmtAlbVII.Location = New System.Drawing.Point(175, 36)
        Me.BFmtAlbVII.Name = "BFmtAlbVII"
        Me.BFmtAlbVII.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BFmtAlbVII.Size = New System.Drawing.Size(33, 21)
        Me.BFmtAlbVII.TabIndex = 9
        Me.BFmtAlbVII.TabStop = False
        Me.BFmtAlbVII.Text = "..."
        Me.BFmtAlbVII.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BFmtAlbVII.UseVisualStyleBackColor = False
        '
        'BFmtAlbV
        '
        Me.BFmtAlbV.BackColor = System.Drawing.SystemColors.Control
        Me.BFmtAlbV.Cursor = System.Windows.Forms.Cursors.Default
        Me.BFmtAlbV.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFmtAlbV.Location = New System.Drawing.Point(175, 15)
        Me.BFmtAlbV.Name = "BFmtAlbV"
        Me.BFmtAlbV.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BFmtAlbV.Size = New System.Drawing.Size(33, 21)
        Me.BFmtAlbV.TabIndex = 8
        Me.BFmtAlbV.TabStop = False
        Me.BFmtAlbV.Text = "..."
        Me.BFmtAlbV.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BFmtAlbV.UseVisualStyleBackColor = False
        '
        'TFmtTarifa
        '
        Me.TFmtTarifa.AcceptsReturn = True
        Me.TFmtTarifa.BackColor = System.Drawing.SystemColors.Window
        Me.TFmtTarifa.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFmtTarifa.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFmtTarifa.Location = New System.Drawing.Point(96, 79)
        Me.TFmtTarifa.MaxLength = 0
        Me.TFmtTarifa.Name = "TFmtTarifa"
        Me.TFmtTarifa.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFmtTarifa.Size = New System.Drawing.Size(77, 20)
        Me.TFmtTarifa.TabIndex = 7
        Me.TFmtTarifa.Tag = "T.FORM_TARIFA"
        '
        'TFmtFraV
        '
        Me.TFmtFraV.AcceptsReturn = True
        Me.TFmtFraV.BackColor = System.Drawing.SystemColors.Window
        Me.TFmtFraV.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFmtFraV.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFmtFraV.Location = New System.Drawing.Point(96, 58)
        Me.TFmtFraV.MaxLength = 0
        Me.TFmtFraV.Name = "TFmtFraV"
        Me.TFmtFraV.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFmtFraV.Size = New System.Drawing.Size(77, 20)
        Me.TFmtFraV.TabIndex = 5
        Me.TFmtFraV.Tag = "T.FORM_FRAV"
        '
        'TFmtAlbVII
        '
        Me.TFmtAlbVII.AcceptsReturn = True
        Me.TFmtAlbVII.BackColor = System.Drawing.SystemColors.Window
        Me.TFmtAlbVII.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFmtAlbVII.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFmtAlbVII.Location = New System.Drawing.Point(96, 37)
        Me.TFmtAlbVII.MaxLength = 0
        Me.TFmtAlbVII.Name = "TFmtAlbVII"
        Me.TFmtAlbVII.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFmtAlbVII.Size = New System.Drawing.Size(77, 20)
        Me.TFmtAlbVII.TabIndex = 3
        Me.TFmtAlbVII.Tag = "T.FORM_ALBV_II"
        '
        'TFmtAlbV
        '
        Me.TFmtAlbV.AcceptsReturn = True
        Me.TFmtAlbV.BackColor = System.Drawing.SystemColors.Window
        Me.TFmtAlbV.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFmtAlbV.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFmtAlbV.Location = New System.Drawing.Point(96, 16)
        Me.TFmtAlbV.MaxLength = 0
        Me.TFmtAlbV.Name = "TFmtAlbV"
        Me.TFmtAlbV.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFmtAlbV.Size = New System.Drawing.Size(77, 20)
        Me.TFmtAlbV.TabIndex = 1
        Me.TFmtAlbV.Tag = "T.FORM_ALBV"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.BackColor = System.Drawing.Color.Transparent
        Me.Label53.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label53.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label53.Location = New System.Drawing.Point(12, 83)
        Me.Label53.Name = "Label53"
        Me.Label53.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label53.Size = New System.Drawing.Size(34, 13)
        Me.Label53.TabIndex = 6
        Me.Label53.Text = "Tarifa"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.BackColor = System.Drawing.Color.Transparent
        Me.Label52.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label52.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label52.Location = New System.Drawing.Point(12, 61)
        Me.Label52.Name = "Label52"
        Me.Label52.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label52.Size = New System.Drawing.Size(43, 13)
        Me.Label52.TabIndex = 4
        Me.Label52.Text = "Factura"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.BackColor = System.Drawing.Color.Transparent
        Me.Label51.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label51.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label51.Location = New System.Drawing.Point(12, 40)
        Me.Label51.Name = "Label51"
        Me.Label51.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label51.Size = New System.Drawing.Size(82, 13)
        Me.Label51.TabIndex = 2
        Me.Label51.Text = "Albarán iva incl."
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.BackColor = System.Drawing.Color.Transparent
        Me.Label50.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label50.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label50.Location = New System.Drawing.Point(12, 19)
        Me.Label50.Name = "Label50"
        Me.Label50.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label50.Size = New System.Drawing.Size(43, 13)
    End Sub
End Class
End Namespace
