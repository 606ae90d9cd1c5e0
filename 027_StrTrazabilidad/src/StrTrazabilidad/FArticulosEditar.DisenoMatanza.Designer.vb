Namespace StrTrazabilidad
Partial Class FArticulosEditar
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart7()
        '
        'GroupBox1
        '
        Me.GroupBox1.Size = New System.Drawing.Size(236, 133)
        Me.GroupBox1.TabIndex = 100
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Contabilidad"
        '
        'TextBox16
        '
        Me.TextBox16.AcceptsReturn = True
        Me.TextBox16.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox16.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBox16.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextBox16.Location = New System.Drawing.Point(118, 41)
        Me.TextBox16.MaxLength = 0
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox16.Size = New System.Drawing.Size(105, 20)
        Me.TextBox16.TabIndex = 248
        Me.TextBox16.Tag = "CUENTA_COMPRAS_AB"
        '
        'Label115
        '
        Me.Label115.AutoSize = True
        Me.Label115.BackColor = System.Drawing.Color.Transparent
        Me.Label115.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label115.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label115.Location = New System.Drawing.Point(10, 45)
        Me.Label115.Name = "Label115"
        Me.Label115.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label115.Size = New System.Drawing.Size(107, 13)
        Me.Label115.TabIndex = 249
        Me.Label115.Text = "Cta. abonos compras"
        '
        'Label116
        '
        Me.Label116.AutoSize = True
        Me.Label116.BackColor = System.Drawing.Color.Transparent
        Me.Label116.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label116.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label116.Location = New System.Drawing.Point(10, 103)
        Me.Label116.Name = "Label116"
        Me.Label116.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label116.Size = New System.Drawing.Size(99, 13)
        Me.Label116.TabIndex = 251
        Me.Label116.Text = "Cta. abonos ventas"
        '
        'TextBox17
        '
        Me.TextBox17.AcceptsReturn = True
        Me.TextBox17.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox17.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBox17.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextBox17.Location = New System.Drawing.Point(118, 100)
        Me.TextBox17.MaxLength = 0
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox17.Size = New System.Drawing.Size(105, 20)
        Me.TextBox17.TabIndex = 250
        Me.TextBox17.Tag = "CUENTA_VENTAS_AB"
        '
        'TDato_93
        '
        Me.TDato_93.AcceptsReturn = True
        Me.TDato_93.BackColor = System.Drawing.SystemColors.Window
        Me.TDato_93.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDato_93.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDato_93.Location = New System.Drawing.Point(118, 19)
        Me.TDato_93.MaxLength = 0
        Me.TDato_93.Name = "TDato_93"
        Me.TDato_93.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TDato_93.Size = New System.Drawing.Size(105, 20)
        Me.TDato_93.TabIndex = 244
        Me.TDato_93.Tag = "CUENTA_COMPRAS"
        '
        'Label98
        '
        Me.Label98.AutoSize = True
        Me.Label98.BackColor = System.Drawing.Color.Transparent
        Me.Label98.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label98.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label98.Location = New System.Drawing.Point(10, 23)
        Me.Label98.Name = "Label98"
        Me.Label98.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label98.Size = New System.Drawing.Size(84, 13)
        Me.Label98.TabIndex = 245
        Me.Label98.Text = "Cuenta compras"
        '
        'Label99
        '
        Me.Label99.AutoSize = True
        Me.Label99.BackColor = System.Drawing.Color.Transparent
        Me.Label99.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label99.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label99.Location = New System.Drawing.Point(10, 82)
        Me.Label99.Name = "Label99"
        Me.Label99.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label99.Size = New System.Drawing.Size(76, 13)
        Me.Label99.TabIndex = 247
        Me.Label99.Text = "Cuenta ventas"
        '
        'TDato_94
        '
        Me.TDato_94.AcceptsReturn = True
        Me.TDato_94.BackColor = System.Drawing.SystemColors.Window
        Me.TDato_94.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDato_94.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDato_94.Location = New System.Drawing.Point(118, 78)
        Me.TDato_94.MaxLength = 0
        Me.TDato_94.Name = "TDato_94"
        Me.TDato_94.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TDato_94.Size = New System.Drawing.Size(105, 20)
        Me.TDato_94.TabIndex = 246
        Me.TDato_94.Tag = "CUENTA_VENTAS"
        '
        'TabMatanza
        '
        Me.TabMatanza.Controls.Add(Me.BTipoClasifMatanza)
        Me.TabMatanza.Controls.Add(Me.TTipoClasifMatanza)
        Me.TabMatanza.Controls.Add(Me.Label127)
        Me.TabMatanza.Controls.Add(Me.GroupBox15)
        Me.TabMatanza.Location = New System.Drawing.Point(4, 22)
        Me.TabMatanza.Name = "TabMatanza"
        Me.TabMatanza.Size = New System.Drawing.Size(756, 486)
        Me.TabMatanza.TabIndex = 10
        Me.TabMatanza.Text = "Matanza"
        Me.TabMatanza.UseVisualStyleBackColor = True
        '
        'BTipoClasifMatanza
        '
        Me.BTipoClasifMatanza.BackColor = System.Drawing.SystemColors.Control
        Me.BTipoClasifMatanza.Cursor = System.Windows.Forms.Cursors.Default
        Me.BTipoClasifMatanza.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BTipoClasifMatanza.Location = New System.Drawing.Point(270, 111)
        Me.BTipoClasifMatanza.Name = "BTipoClasifMatanza"
        Me.BTipoClasifMatanza.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BTipoClasifMatanza.Size = New System.Drawing.Size(33, 21)
        Me.BTipoClasifMatanza.TabIndex = 276
        Me.BTipoClasifMatanza.Text = "..."
        Me.BTipoClasifMatanza.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BTipoClasifMatanza.UseVisualStyleBackColor = False
        Me.BTipoClasifMatanza.Visible = False
        '
        'TTipoClasifMatanza
        '
        Me.TTipoClasifMatanza.AcceptsReturn = True
        Me.TTipoClasifMatanza.BackColor = System.Drawing.SystemColors.Window
        Me.TTipoClasifMatanza.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TTipoClasifMatanza.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TTipoClasifMatanza.Location = New System.Drawing.Point(154, 112)
        Me.TTipoClasifMatanza.MaxLength = 0
        Me.TTipoClasifMatanza.Name = "TTipoClasifMatanza"
        Me.TTipoClasifMatanza.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TTipoClasifMatanza.Size = New System.Drawing.Size(116, 20)
        Me.TTipoClasifMatanza.TabIndex = 275
        Me.TTipoClasifMatanza.Tag = "CLASIF_MATANZA"
        '
        'Label127
        '
        Me.Label127.AutoSize = True
        Me.Label127.BackColor = System.Drawing.Color.Transparent
        Me.Label127.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label127.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label127.Location = New System.Drawing.Point(21, 115)
        Me.Label127.Name = "Label127"
        Me.Label127.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label127.Size = New System.Drawing.Size(127, 13)
        Me.Label127.TabIndex = 274
        Me.Label127.Text = "Tipo claificación matanza"
        '
        'GroupBox15
        '
        Me.GroupBox15.Controls.Add(Me.Label135)
        Me.GroupBox15.Controls.Add(Me.Label134)
        Me.GroupBox15.Controls.Add(Me.TextBox25)
        Me.GroupBox15.Controls.Add(Me.Label133)
        Me.GroupBox15.Controls.Add(Me.Label132)
        Me.GroupBox15.Controls.Add(Me.TextBox26)
        Me.GroupBox15.Location = New System.Drawing.Point(14, 13)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(320, 81)
        Me.GroupBox15.TabIndex = 15
        Me.GroupBox15.TabStop = False
        Me.GroupBox15.Text = "Descuento despojos en liquidaciones"
        '
        'Label135
        '
        Me.Label135.AutoSize = True
        Me.Label135.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label135.Location = New System.Drawing.Point(226, 50)
        Me.Label135.Name = "Label135"
        Me.Label135.Size = New System.Drawing.Size(30, 13)
        Me.Label135.TabIndex = 15
        Me.Label135.Text = "€/kg"
        '
        'Label134
        '
        Me.Label134.AutoSize = True
        Me.Label134.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label134.Location = New System.Drawing.Point(15, 50)
        Me.Label134.Name = "Label134"
        Me.Label134.Size = New System.Drawing.Size(104, 13)
        Me.Label134.TabIndex = 14
        Me.Label134.Text = "Por peso de la canal"
        '
        'TextBox25
        '
        Me.TextBox25.AcceptsReturn = True
        Me.TextBox25.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox25.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBox25.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextBox25.Location = New System.Drawing.Point(140, 47)
        Me.TextBox25.MaxLength = 0
        Me.TextBox25.Name = "TextBox25"
        Me.TextBox25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox25.Size = New System.Drawing.Size(80, 20)
        Me.TextBox25.TabIndex = 14
        Me.TextBox25.Tag = "MAT_DTO_KG"
        Me.TextBox25.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label133
        '
        Me.Label133.AutoSize = True
        Me.Label133.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label133.Location = New System.Drawing.Point(226, 29)
        Me.Label133.Name = "Label133"
        Me.Label133.Size = New System.Drawing.Size(30, 13)
        Me.Label133.TabIndex = 13
        Me.Label133.Text = "€/ud"
        '
        'Label132
        '
        Me.Label132.AutoSize = True
        Me.Label132.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label132.Location = New System.Drawing.Point(15, 29)
        Me.Label132.Name = "Label132"
        Me.Label132.Size = New System.Drawing.Size(116, 13)
        Me.Label132.TabIndex = 0
        Me.Label132.Text = "Por número de canales"
        '
        'TextBox26
        '
        Me.TextBox26.AcceptsReturn = True
        Me.TextBox26.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox26.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBox26.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextBox26.Location = New System.Drawing.Point(140, 26)
        Me.TextBox26.MaxLength = 0
        Me.TextBox26.Name = "TextBox26"
        Me.TextBox26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox26.Size = New System.Drawing.Size(80, 20)
        Me.TextBox26.TabIndex = 12
        Me.TextBox26.Tag = "MAT_DTO_UD"
        Me.TextBox26.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TabPageObservacion
        '
        Me.TabPageObservacion.Controls.Add(Me.TObservaciones)
        Me.TabPageObservacion.Location = New System.Drawing.Point(4, 22)
        Me.TabPageObservacion.Name = "TabPageObservacion"
        Me.TabPageObservacion.Size = New System.Drawing.Size(756, 486)
        Me.TabPageObservacion.TabIndex = 13
        Me.TabPageObservacion.Text = "Observaciones"
        Me.TabPageObservacion.UseVisualStyleBackColor = True
        '
        'TObservaciones
        '
        Me.TObservaciones.AcceptsReturn = True
        Me.TObservaciones.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.TObservaciones.BackColor = System.Drawing.SystemColors.Window
        Me.TObservaciones.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TObservaciones.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TObservaciones.Location = New System.Drawing.Point(10, 14)
        Me.TObservaciones.MaxLength = 0
        Me.TObservaciones.Multiline = True
        Me.TObservaciones.Name = "TObservaciones"
        Me.TObservaciones.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TObservaciones.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TObservaciones.Size = New System.Drawing.Size(736, 457)
        Me.TObservaciones.TabIndex = 5
        Me.TObservaciones.Tag = "OBSERVACION"
        '
        'TabLog
        '
        Me.TabLog.Controls.Add(Me.TUsuarioAnulacion)
        Me.TabLog.Controls.Add(Me.TFechaAnulacion)
        Me.TabLog.Controls.Add(Me.LFechaAnulacion)
        Me.TabLog.Controls.Add(Me.LUsuarioAnulacion)
        Me.TabLog.Controls.Add(Me.TUsuarioModifica)
        Me.TabLog.Controls.Add(Me.TFechaModifica)
        Me.TabLog.Controls.Add(Me.LFechaModifica)
        Me.TabLog.Controls.Add(Me.LUsuarioModifica)
        Me.TabLog.Controls.Add(Me.TFechaExport)
        Me.TabLog.Controls.Add(Me.TUsuarioAlta)
        Me.TabLog.Controls.Add(Me.TFechaAlta)
        Me.TabLog.Controls.Add(Me.Label51)
        Me.TabLog.Controls.Add(Me.Label38)
        Me.TabLog.Controls.Add(Me.Label39)
        Me.TabLog.Location = New System.Drawing.Point(4, 22)
        Me.TabLog.Name = "TabLog"
        Me.TabLog.Size = New System.Drawing.Size(756, 486)
        Me.TabLog.TabIndex = 11
        Me.TabLog.Text = "Log"
        Me.TabLog.UseVisualStyleBackColor = True
        '
        'TUsuarioAnulacion
        '
        Me.TUsuarioAnulacion.AcceptsReturn = True
        Me.TUsuarioAnulacion.BackColor = System.Drawing.SystemColors.Window
        Me.TUsuarioAnulacion.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TUsuarioAnulacion.Enabled = False
        Me.TUsuarioAnulacion.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TUsuarioAnulacion.Location = New System.Drawing.Point(167, 205)
        Me.TUsuarioAnulacion.MaxLength = 0
        Me.TUsuarioAnulacion.Name = "TUsuarioAnulacion"
        Me.TUsuarioAnulacion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TUsuarioAnulacion.Size = New System.Drawing.Size(113, 20)
        Me.TUsuarioAnulacion.TabIndex = 117
        Me.TUsuarioAnulacion.Tag = "UsuarioAnulacion"
        '
        'TFechaAnulacion
        '
        Me.TFechaAnulacion.AcceptsReturn = True
        Me.TFechaAnulacion.BackColor = System.Drawing.SystemColors.Window
        Me.TFechaAnulacion.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFechaAnulacion.Enabled = False
        Me.TFechaAnulacion.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFechaAnulacion.Location = New System.Drawing.Point(167, 179)
        Me.TFechaAnulacion.MaxLength = 0
        Me.TFechaAnulacion.Name = "TFechaAnulacion"
        Me.TFechaAnulacion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFechaAnulacion.Size = New System.Drawing.Size(113, 20)
        Me.TFechaAnulacion.TabIndex = 114
        Me.TFechaAnulacion.Tag = "FechaAnulacion"
        '
        'LFechaAnulacion
        '
        Me.LFechaAnulacion.AutoSize = True
        Me.LFechaAnulacion.BackColor = System.Drawing.Color.Transparent
        Me.LFechaAnulacion.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFechaAnulacion.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LFechaAnulacion.Location = New System.Drawing.Point(21, 182)
        Me.LFechaAnulacion.Name = "LFechaAnulacion"
        Me.LFechaAnulacion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFechaAnulacion.Size = New System.Drawing.Size(101, 13)
        Me.LFechaAnulacion.TabIndex = 115
        Me.LFechaAnulacion.Text = "Fecha de anulación"
        '
        'LUsuarioAnulacion
        '
        Me.LUsuarioAnulacion.AutoSize = True
        Me.LUsuarioAnulacion.BackColor = System.Drawing.Color.Transparent
        Me.LUsuarioAnulacion.Cursor = System.Windows.Forms.Cursors.Default
        Me.LUsuarioAnulacion.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LUsuarioAnulacion.Location = New System.Drawing.Point(21, 208)
        Me.LUsuarioAnulacion.Name = "LUsuarioAnulacion"
        Me.LUsuarioAnulacion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LUsuarioAnulacion.Size = New System.Drawing.Size(107, 13)
        Me.LUsuarioAnulacion.TabIndex = 116
        Me.LUsuarioAnulacion.Text = "Usuario de anulación"
        '
        'TUsuarioModifica
        '
        Me.TUsuarioModifica.AcceptsReturn = True
        Me.TUsuarioModifica.BackColor = System.Drawing.SystemColors.Window
        Me.TUsuarioModifica.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TUsuarioModifica.Enabled = False
        Me.TUsuarioModifica.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TUsuarioModifica.Location = New System.Drawing.Point(167, 128)
        Me.TUsuarioModifica.MaxLength = 0
        Me.TUsuarioModifica.Name = "TUsuarioModifica"
        Me.TUsuarioModifica.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TUsuarioModifica.Size = New System.Drawing.Size(113, 20)
        Me.TUsuarioModifica.TabIndex = 113
        Me.TUsuarioModifica.Tag = "UsuarioModifica"
        '
        'TFechaModifica
        '
        Me.TFechaModifica.AcceptsReturn = True
        Me.TFechaModifica.BackColor = System.Drawing.SystemColors.Window
        Me.TFechaModifica.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFechaModifica.Enabled = False
        Me.TFechaModifica.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFechaModifica.Location = New System.Drawing.Point(167, 102)
        Me.TFechaModifica.MaxLength = 0
        Me.TFechaModifica.Name = "TFechaModifica"
        Me.TFechaModifica.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFechaModifica.Size = New System.Drawing.Size(113, 20)
        Me.TFechaModifica.TabIndex = 110
        Me.TFechaModifica.Tag = "FechaModifica"
        '
        'LFechaModifica
        '
        Me.LFechaModifica.AutoSize = True
        Me.LFechaModifica.BackColor = System.Drawing.Color.Transparent
        Me.LFechaModifica.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFechaModifica.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LFechaModifica.Location = New System.Drawing.Point(21, 105)
        Me.LFechaModifica.Name = "LFechaModifica"
        Me.LFechaModifica.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFechaModifica.Size = New System.Drawing.Size(114, 13)
        Me.LFechaModifica.TabIndex = 111
        Me.LFechaModifica.Text = "Fecha de modificación"
        '
        'LUsuarioModifica
        '
        Me.LUsuarioModifica.AutoSize = True
        Me.LUsuarioModifica.BackColor = System.Drawing.Color.Transparent
        Me.LUsuarioModifica.Cursor = System.Windows.Forms.Cursors.Default
        Me.LUsuarioModifica.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LUsuarioModifica.Location = New System.Drawing.Point(21, 131)
        Me.LUsuarioModifica.Name = "LUsuarioModifica"
        Me.LUsuarioModifica.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LUsuarioModifica.Size = New System.Drawing.Size(78, 13)
        Me.LUsuarioModifica.TabIndex = 112
        Me.LUsuarioModifica.Text = "Usuario de modificación"
        '
        'TFechaExport
        '
        Me.TFechaExport.AcceptsReturn = True
        Me.TFechaExport.BackColor = System.Drawing.SystemColors.Window
        Me.TFechaExport.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFechaExport.Enabled = False
        Me.TFechaExport.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFechaExport.Location = New System.Drawing.Point(454, 26)
        Me.TFechaExport.MaxLength = 0
        Me.TFechaExport.Name = "TFechaExport"
        Me.TFechaExport.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFechaExport.Size = New System.Drawing.Size(113, 20)
        Me.TFechaExport.TabIndex = 109
        Me.TFechaExport.Tag = "FECHA_EXPORT"
        '
        'TUsuarioAlta
        '
        Me.TUsuarioAlta.AcceptsReturn = True
        Me.TUsuarioAlta.BackColor = System.Drawing.SystemColors.Window
        Me.TUsuarioAlta.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TUsuarioAlta.Enabled = False
        Me.TUsuarioAlta.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TUsuarioAlta.Location = New System.Drawing.Point(167, 52)
        Me.TUsuarioAlta.MaxLength = 0
        Me.TUsuarioAlta.Name = "TUsuarioAlta"
        Me.TUsuarioAlta.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TUsuarioAlta.Size = New System.Drawing.Size(113, 20)
        Me.TUsuarioAlta.TabIndex = 108
        Me.TUsuarioAlta.Tag = "USUARIO_ALTA"
        '
        'TFechaAlta
        '
        Me.TFechaAlta.AcceptsReturn = True
        Me.TFechaAlta.BackColor = System.Drawing.SystemColors.Window
        Me.TFechaAlta.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFechaAlta.Enabled = False
        Me.TFechaAlta.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFechaAlta.Location = New System.Drawing.Point(167, 26)
        Me.TFechaAlta.MaxLength = 0
        Me.TFechaAlta.Name = "TFechaAlta"
        Me.TFechaAlta.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFechaAlta.Size = New System.Drawing.Size(113, 20)
        Me.TFechaAlta.TabIndex = 18
        Me.TFechaAlta.Tag = "FECHA_ALTA"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.BackColor = System.Drawing.Color.Transparent
        Me.Label51.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label51.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label51.Location = New System.Drawing.Point(353, 29)
        Me.Label51.Name = "Label51"
        Me.Label51.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label51.Size = New System.Drawing.Size(95, 13)
        Me.Label51.TabIndex = 102
        Me.Label51.Text = "Fecha exportación"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.BackColor = System.Drawing.Color.Transparent
        Me.Label38.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label38.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label38.Location = New System.Drawing.Point(21, 29)
        Me.Label38.Name = "Label38"
        Me.Label38.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label38.Size = New System.Drawing.Size(72, 13)
        Me.Label38.TabIndex = 104
        Me.Label38.Text = "Fecha de alta"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.BackColor = System.Drawing.Color.Transparent
        Me.Label39.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label39.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label39.Location = New System.Drawing.Point(21, 55)
        Me.Label39.Name = "Label39"
        Me.Label39.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label39.Size = New System.Drawing.Size(78, 13)
        Me.Label39.TabIndex = 106
        Me.Label39.Text = "Usuario de alta"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LCampo})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 636)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(784, 22)
        Me.StatusStrip1.TabIndex = 120
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'LCampo
        '
        Me.LCampo.Name = "LCampo"
        Me.LCampo.Size = New System.Drawing.Size(16, 17)
        Me.LCampo.Text = "..."
        '
        'TabPagePaletizado
        '
        Me.TabPagePaletizado.Controls.Add(Me.SL_CodArticuloPalet)
        Me.TabPagePaletizado.Location = New System.Drawing.Point(4, 22)
        Me.TabPagePaletizado.Name = "TabPagePaletizado"
        Me.TabPagePaletizado.Size = New System.Drawing.Size(742, 437)
        Me.TabPagePaletizado.TabIndex = 3
        Me.TabPagePaletizado.Text = "Paletizado"
        Me.TabPagePaletizado.UseVisualStyleBackColor = True
        '
        'SL_CodArticuloPalet
        '
        Me.SL_CodArticuloPalet.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SL_CodArticuloPalet.AnchoTitulo = 0
        Me.SL_CodArticuloPalet.BackColor = System.Drawing.Color.Transparent
        Me.SL_CodArticuloPalet.campoCodigo = Nothing
        Me.SL_CodArticuloPalet.campoId = Nothing
        Me.SL_CodArticuloPalet.campoNombre = Nothing
        Me.SL_CodArticuloPalet.db = Nothing
        Me.SL_CodArticuloPalet.dt = Nothing
        Me.SL_CodArticuloPalet.EditValue = ""
        Me.SL_CodArticuloPalet.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SL_CodArticuloPalet.instruccionSql = Nothing
        Me.SL_CodArticuloPalet.Location = New System.Drawing.Point(17, 32)
        Me.SL_CodArticuloPalet.Name = "SL_CodArticuloPalet"
        Me.SL_CodArticuloPalet.Size = New System.Drawing.Size(709, 20)
        Me.SL_CodArticuloPalet.TabIndex = 257
        Me.SL_CodArticuloPalet.Tag = "CodArticuloPalet"
        Me.SL_CodArticuloPalet.Titulo = "Articulo palet"
        Me.SL_CodArticuloPalet.ValorId = 0
        '
        'FArticulosEditar
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.BCancelar
        Me.ClientSize = New System.Drawing.Size(784, 658)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.SSTab1)
        Me.Controls.Add(Me.BCancelar)
        Me.Controls.Add(Me.BCerrar)
        Me.Controls.Add(Me.FrBase)
        Me.KeyPreview = True
        Me.Name = "FArticulosEditar"
        Me.Tag = ""
        Me.Text = "Edición de artículos"
        Me.FrBase.ResumeLayout(False)
        Me.FrBase.PerformLayout()
        CType(Me.SL_ClaseArticulo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SL_Familia.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SL_TipoArticulo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SSTab1.ResumeLayout(False)
        Me.TabPage0.ResumeLayout(False)
        Me.FrPrincipal.ResumeLayout(False)
        Me.FrPrincipal.PerformLayout()
        Me.GroupBox22.ResumeLayout(False)
        Me.GroupBox22.PerformLayout()
        CType(Me.SL_TipoEscPT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SL_TipoEscMP.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox19.ResumeLayout(False)
        CType(Me.SL_TipoAux.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrTerceroInterno.ResumeLayout(False)
        Me.GrTerceroInterno.PerformLayout()
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox13.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        CType(Me.TArtEqCong.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TArtEqFresco.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox18.ResumeLayout(False)
        Me.GroupBox18.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabProduccion1.ResumeLayout(False)
        Me.FrProduccion.ResumeLayout(False)
        Me.FrProduccion.PerformLayout()
        Me.GroupBox24.ResumeLayout(False)
        Me.GroupBox24.PerformLayout()
        CType(Me.Ch_CYE_GenerarLotes.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SL_LineaPr.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SL_SerieProduccion.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrControlEntrTransf.ResumeLayout(False)
        Me.GrControlEntrTransf.PerformLayout()
        Me.GrOrdenesProduccion.ResumeLayout(False)
        Me.GrOrdenesProduccion.PerformLayout()
        CType(Me.SL_TipoAnimal.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox16.ResumeLayout(False)
        Me.GroupBox16.PerformLayout()
        Me.GroupBox17.ResumeLayout(False)
        Me.GroupBox17.PerformLayout()
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        Me.TabEtiquetado1.ResumeLayout(False)
        Me.FrEtiquetado.ResumeLayout(False)
        Me.FrEtiquetado.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GrEstructura.ResumeLayout(False)
        Me.GrEstructura.PerformLayout()
        Me.Frame3.ResumeLayout(False)
        Me.Frame3.PerformLayout()
        Me.TabTextos.ResumeLayout(False)
        Me.TabTextos.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.FrIdiomas.ResumeLayout(False)
        Me.FrIdiomas.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.FrVarios.ResumeLayout(False)
        Me.FrVarios.PerformLayout()
        CType(Me.ImageArticulo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage5.ResumeLayout(False)
        Me.FrCompras.ResumeLayout(False)
        Me.FrCompras.PerformLayout()
        CType(Me.GrMRP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrMRP.ResumeLayout(False)
        Me.GrMRP.PerformLayout()
        CType(Me.GrDiasCompra, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrDiasCompra.ResumeLayout(False)
        CType(Me.ChMrp_Rec_D.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChMrp_Rec_S.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChMrp_Rec_V.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChMrp_Rec_J.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChMrp_Rec_X.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChMrp_Rec_M.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChMrp_Rec_L.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SL_TipoIvaCompras.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SearchLookUpEdit1View, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SSTabDeposito.ResumeLayout(False)
        Me.SSTabDeposito.PerformLayout()
        Me.GroupBox23.ResumeLayout(False)
        Me.GroupBox23.PerformLayout()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.FrDeposito.ResumeLayout(False)
        Me.FrDeposito.PerformLayout()
        Me.TabPage7.ResumeLayout(False)
        Me.TabControlVentas.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.FrVentas.ResumeLayout(False)
        Me.FrVentas.PerformLayout()
        CType(Me.SL_TipoIvaVentas.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox14.PerformLayout()
        Me.TabPage8.ResumeLayout(False)
        Me.Frame1.ResumeLayout(False)
        Me.TabContabilidad.ResumeLayout(False)
        Me.TabContabilidad.PerformLayout()
        Me.GroupBox21.ResumeLayout(False)
        Me.GroupBox21.PerformLayout()
        Me.GroupBox20.ResumeLayout(False)
        Me.GroupBox20.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabMatanza.ResumeLayout(False)
        Me.TabMatanza.PerformLayout()
        Me.GroupBox15.ResumeLayout(False)
        Me.GroupBox15.PerformLayout()
        Me.TabPageObservacion.ResumeLayout(False)
        Me.TabPageObservacion.PerformLayout()
        Me.TabLog.ResumeLayout(False)
        Me.TabLog.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.TabPagePaletizado.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
