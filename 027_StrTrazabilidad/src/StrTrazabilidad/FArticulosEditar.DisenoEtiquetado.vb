Namespace StrTrazabilidad
Partial Public Class FArticulosEditar
    Inherits System.Windows.Forms.Form
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart4()
        Me.GroupBox2.TabIndex = 274
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Clasificación al pesar"
        Me.BClasePeso.BackColor = System.Drawing.SystemColors.Control
        Me.BClasePeso.Cursor = System.Windows.Forms.Cursors.Default
        Me.BClasePeso.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BClasePeso.Location = New System.Drawing.Point(150, 19)
        Me.BClasePeso.Name = "BClasePeso"
        Me.BClasePeso.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BClasePeso.Size = New System.Drawing.Size(33, 21)
        Me.BClasePeso.TabIndex = 218
        Me.BClasePeso.Text = "..."
        Me.BClasePeso.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BClasePeso.UseVisualStyleBackColor = False
        '
        'Label129
        '
        Me.Label129.AutoSize = True
        Me.Label129.BackColor = System.Drawing.Color.Transparent
        Me.Label129.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label129.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label129.Location = New System.Drawing.Point(6, 23)
        Me.Label129.Name = "Label129"
        Me.Label129.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label129.Size = New System.Drawing.Size(97, 13)
        Me.Label129.TabIndex = 217
        Me.Label129.Text = "Clase peso Bizerba"
        '
        'TClasePeso
        '
        Me.TClasePeso.AcceptsReturn = True
        Me.TClasePeso.BackColor = System.Drawing.SystemColors.Window
        Me.TClasePeso.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TClasePeso.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TClasePeso.Location = New System.Drawing.Point(110, 20)
        Me.TClasePeso.MaxLength = 0
        Me.TClasePeso.Name = "TClasePeso"
        Me.TClasePeso.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TClasePeso.Size = New System.Drawing.Size(38, 20)
        Me.TClasePeso.TabIndex = 216
        Me.TClasePeso.Tag = "CLASEPESO"
        '
        'GrEstructura
        '
        Me.GrEstructura.Controls.Add(Me.TextBox14)
        Me.GrEstructura.Controls.Add(Me.Label112)
        Me.GrEstructura.Controls.Add(Me.TextBox13)
        Me.GrEstructura.Controls.Add(Me.Label111)
        Me.GrEstructura.Controls.Add(Me.TextBox12)
        Me.GrEstructura.Controls.Add(Me.Label110)
        Me.GrEstructura.Controls.Add(Me.TextBox11)
        Me.GrEstructura.Controls.Add(Me.Label109)
        Me.GrEstructura.Controls.Add(Me.TextBox10)
        Me.GrEstructura.Controls.Add(Me.Label108)
        Me.GrEstructura.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GrEstructura.Location = New System.Drawing.Point(268, 19)
        Me.GrEstructura.Name = "GrEstructura"
        Me.GrEstructura.Size = New System.Drawing.Size(244, 68)
        Me.GrEstructura.TabIndex = 253
        Me.GrEstructura.TabStop = False
        Me.GrEstructura.Text = "Estructura códigos barras Bizerba"
        '
        'TextBox14
        '
        Me.TextBox14.AcceptsReturn = True
        Me.TextBox14.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox14.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBox14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextBox14.Location = New System.Drawing.Point(120, 40)
        Me.TextBox14.MaxLength = 0
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox14.Size = New System.Drawing.Size(32, 20)
        Me.TextBox14.TabIndex = 70
        Me.TextBox14.Tag = "BIZ_GL4E"
        '
        'Label112
        '
        Me.Label112.AutoSize = True
        Me.Label112.BackColor = System.Drawing.Color.Transparent
        Me.Label112.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label112.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label112.Location = New System.Drawing.Point(84, 44)
        Me.Label112.Name = "Label112"
        Me.Label112.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label112.Size = New System.Drawing.Size(34, 13)
        Me.Label112.TabIndex = 69
        Me.Label112.Text = "GL4E"
        '
        'TextBox13
        '
        Me.TextBox13.AcceptsReturn = True
        Me.TextBox13.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox13.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBox13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextBox13.Location = New System.Drawing.Point(44, 40)
        Me.TextBox13.MaxLength = 0
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox13.Size = New System.Drawing.Size(32, 20)
        Me.TextBox13.TabIndex = 68
        Me.TextBox13.Tag = "BIZ_GL4D"
        '
        'Label111
        '
        Me.Label111.AutoSize = True
        Me.Label111.BackColor = System.Drawing.Color.Transparent
        Me.Label111.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label111.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label111.Location = New System.Drawing.Point(8, 44)
        Me.Label111.Name = "Label111"
        Me.Label111.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label111.Size = New System.Drawing.Size(35, 13)
        Me.Label111.TabIndex = 67
        Me.Label111.Text = "GL4D"
        '
        'TextBox12
        '
        Me.TextBox12.AcceptsReturn = True
        Me.TextBox12.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox12.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBox12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextBox12.Location = New System.Drawing.Point(200, 16)
        Me.TextBox12.MaxLength = 0
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox12.Size = New System.Drawing.Size(32, 20)
        Me.TextBox12.TabIndex = 66
        Me.TextBox12.Tag = "BIZ_GL4C"
        '
        'Label110
        '
        Me.Label110.AutoSize = True
        Me.Label110.BackColor = System.Drawing.Color.Transparent
        Me.Label110.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label110.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label110.Location = New System.Drawing.Point(164, 20)
        Me.Label110.Name = "Label110"
        Me.Label110.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label110.Size = New System.Drawing.Size(34, 13)
        Me.Label110.TabIndex = 65
        Me.Label110.Text = "GL4C"
        '
        'TextBox11
        '
        Me.TextBox11.AcceptsReturn = True
        Me.TextBox11.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox11.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBox11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextBox11.Location = New System.Drawing.Point(120, 16)
        Me.TextBox11.MaxLength = 0
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox11.Size = New System.Drawing.Size(32, 20)
        Me.TextBox11.TabIndex = 64
        Me.TextBox11.Tag = "BIZ_GL4B"
        '
        'Label109
        '
        Me.Label109.AutoSize = True
        Me.Label109.BackColor = System.Drawing.Color.Transparent
        Me.Label109.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label109.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label109.Location = New System.Drawing.Point(84, 20)
        Me.Label109.Name = "Label109"
        Me.Label109.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label109.Size = New System.Drawing.Size(34, 13)
        Me.Label109.TabIndex = 63
        Me.Label109.Text = "GL4B"
        '
        'TextBox10
        '
        Me.TextBox10.AcceptsReturn = True
        Me.TextBox10.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox10.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBox10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextBox10.Location = New System.Drawing.Point(44, 16)
        Me.TextBox10.MaxLength = 0
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox10.Size = New System.Drawing.Size(32, 20)
        Me.TextBox10.TabIndex = 62
        Me.TextBox10.Tag = "BIZ_GL4A"
        '
        'Label108
        '
        Me.Label108.AutoSize = True
        Me.Label108.BackColor = System.Drawing.Color.Transparent
        Me.Label108.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label108.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label108.Location = New System.Drawing.Point(8, 20)
        Me.Label108.Name = "Label108"
        Me.Label108.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label108.Size = New System.Drawing.Size(34, 13)
        Me.Label108.TabIndex = 61
        Me.Label108.Text = "GL4A"
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.Color.Transparent
        Me.Frame3.Controls.Add(Me.TPvpFijo)
        Me.Frame3.Controls.Add(Me.TPesoFijo)
        Me.Frame3.Controls.Add(Me.ChPesoFijo2)
        Me.Frame3.Controls.Add(Me.ChPvpFijo)
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(267, 96)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame3.Size = New System.Drawing.Size(245, 61)
        Me.Frame3.TabIndex = 252
        Me.Frame3.TabStop = False
        '
        'TPvpFijo
        '
        Me.TPvpFijo.AcceptsReturn = True
        Me.TPvpFijo.BackColor = System.Drawing.SystemColors.Window
        Me.TPvpFijo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TPvpFijo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TPvpFijo.Location = New System.Drawing.Point(156, 33)
        Me.TPvpFijo.MaxLength = 0
        Me.TPvpFijo.Name = "TPvpFijo"
        Me.TPvpFijo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TPvpFijo.Size = New System.Drawing.Size(81, 20)
        Me.TPvpFijo.TabIndex = 256
        Me.TPvpFijo.Tag = "PVP_FIJO"
        Me.TPvpFijo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TPvpFijo.Visible = False
        '
        'TPesoFijo
        '
        Me.TPesoFijo.AcceptsReturn = True
        Me.TPesoFijo.BackColor = System.Drawing.SystemColors.Window
        Me.TPesoFijo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TPesoFijo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TPesoFijo.Location = New System.Drawing.Point(156, 12)
        Me.TPesoFijo.MaxLength = 0
        Me.TPesoFijo.Name = "TPesoFijo"
        Me.TPesoFijo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TPesoFijo.Size = New System.Drawing.Size(81, 20)
        Me.TPesoFijo.TabIndex = 255
        Me.TPesoFijo.Tag = "PESO_FIJO"
        Me.TPesoFijo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TPesoFijo.Visible = False
        '
        'ChPesoFijo2
        '
        Me.ChPesoFijo2.AutoSize = True
        Me.ChPesoFijo2.BackColor = System.Drawing.Color.Transparent
        Me.ChPesoFijo2.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChPesoFijo2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChPesoFijo2.Location = New System.Drawing.Point(4, 14)
        Me.ChPesoFijo2.Name = "ChPesoFijo2"
        Me.ChPesoFijo2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChPesoFijo2.Size = New System.Drawing.Size(120, 17)
        Me.ChPesoFijo2.TabIndex = 254
        Me.ChPesoFijo2.Tag = "CH_PESO_FIJO"
        Me.ChPesoFijo2.Text = "Artículo de peso fijo"
        Me.ChPesoFijo2.UseVisualStyleBackColor = False
        '
        'ChPvpFijo
        '
        Me.ChPvpFijo.AutoSize = True
        Me.ChPvpFijo.BackColor = System.Drawing.Color.Transparent
        Me.ChPvpFijo.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChPvpFijo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChPvpFijo.Location = New System.Drawing.Point(4, 35)
        Me.ChPvpFijo.Name = "ChPvpFijo"
        Me.ChPvpFijo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChPvpFijo.Size = New System.Drawing.Size(155, 17)
        Me.ChPvpFijo.TabIndex = 253
        Me.ChPvpFijo.Tag = "CH_PVP_FIJO"
        Me.ChPvpFijo.Text = "Artículo de importe PVP fijo"
        Me.ChPvpFijo.UseVisualStyleBackColor = False
        '
        'TDato_57
        '
        Me.TDato_57.AcceptsReturn = True
        Me.TDato_57.BackColor = System.Drawing.SystemColors.Window
        Me.TDato_57.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDato_57.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDato_57.Location = New System.Drawing.Point(128, 158)
        Me.TDato_57.MaxLength = 0
        Me.TDato_57.Name = "TDato_57"
        Me.TDato_57.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TDato_57.Size = New System.Drawing.Size(113, 20)
        Me.TDato_57.TabIndex = 49
        Me.TDato_57.Tag = "ETI_EAN_TIPO"
        '
        'TDato_16
        '
        Me.TDato_16.AcceptsReturn = True
        Me.TDato_16.BackColor = System.Drawing.SystemColors.Window
        Me.TDato_16.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDato_16.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDato_16.Location = New System.Drawing.Point(128, 137)
        Me.TDato_16.MaxLength = 0
        Me.TDato_16.Name = "TDato_16"
        Me.TDato_16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TDato_16.Size = New System.Drawing.Size(113, 20)
        Me.TDato_16.TabIndex = 47
        Me.TDato_16.Tag = "ETI_EAN_PRE_PESO"
        '
        'TDato_15
        '
        Me.TDato_15.AcceptsReturn = True
        Me.TDato_15.BackColor = System.Drawing.SystemColors.Window
        Me.TDato_15.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDato_15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDato_15.Location = New System.Drawing.Point(128, 116)
        Me.TDato_15.MaxLength = 0
        Me.TDato_15.Name = "TDato_15"
        Me.TDato_15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TDato_15.Size = New System.Drawing.Size(113, 20)
        Me.TDato_15.TabIndex = 45
        Me.TDato_15.Tag = "ETI_EAN_PRE_IMPORTE"
        '
        'TDato_96
        '
        Me.TDato_96.AcceptsReturn = True
        Me.TDato_96.BackColor = System.Drawing.SystemColors.Window
        Me.TDato_96.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDato_96.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDato_96.Location = New System.Drawing.Point(128, 95)
        Me.TDato_96.MaxLength = 0
        Me.TDato_96.Name = "TDato_96"
        Me.TDato_96.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TDato_96.Size = New System.Drawing.Size(113, 20)
        Me.TDato_96.TabIndex = 249
        Me.TDato_96.Tag = "EAN_FABRICANTE2"
        '
        'TDato_78
        '
        Me.TDato_78.AcceptsReturn = True
        Me.TDato_78.BackColor = System.Drawing.SystemColors.Window
        Me.TDato_78.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDato_78.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDato_78.Location = New System.Drawing.Point(128, 309)
        Me.TDato_78.MaxLength = 0
        Me.TDato_78.Name = "TDato_78"
        Me.TDato_78.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TDato_78.Size = New System.Drawing.Size(113, 20)
        Me.TDato_78.TabIndex = 61
        Me.TDato_78.Tag = "ETI_COD_CLIENTE"
        '
        'TDato_53
        '
        Me.TDato_53.AcceptsReturn = True
        Me.TDato_53.BackColor = System.Drawing.SystemColors.Window
        Me.TDato_53.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDato_53.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDato_53.Location = New System.Drawing.Point(128, 288)
        Me.TDato_53.MaxLength = 0
        Me.TDato_53.Name = "TDato_53"
        Me.TDato_53.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TDato_53.Size = New System.Drawing.Size(113, 20)
        Me.TDato_53.TabIndex = 60
        Me.TDato_53.Tag = "PRECIO_PVP"
        Me.TDato_53.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TDato_44
        '
        Me.TDato_44.AcceptsReturn = True
        Me.TDato_44.BackColor = System.Drawing.SystemColors.Window
        Me.TDato_44.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDato_44.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDato_44.Location = New System.Drawing.Point(128, 267)
        Me.TDato_44.MaxLength = 0
        Me.TDato_44.Name = "TDato_44"
        Me.TDato_44.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TDato_44.Size = New System.Drawing.Size(113, 20)
        Me.TDato_44.TabIndex = 58
        Me.TDato_44.Tag = "ETIQUETA"
        '
        'TDato_35
        '
        Me.TDato_35.AcceptsReturn = True
        Me.TDato_35.BackColor = System.Drawing.SystemColors.Window
        Me.TDato_35.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDato_35.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDato_35.Location = New System.Drawing.Point(128, 246)
        Me.TDato_35.MaxLength = 0
        Me.TDato_35.Name = "TDato_35"
        Me.TDato_35.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TDato_35.Size = New System.Drawing.Size(113, 20)
        Me.TDato_35.TabIndex = 56
        Me.TDato_35.Tag = "ETI_PARAMETRO"
        '
        'TDato_34
        '
        Me.TDato_34.AcceptsReturn = True
        Me.TDato_34.BackColor = System.Drawing.SystemColors.Window
        Me.TDato_34.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDato_34.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDato_34.Location = New System.Drawing.Point(128, 225)
        Me.TDato_34.MaxLength = 0
        Me.TDato_34.Name = "TDato_34"
        Me.TDato_34.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TDato_34.Size = New System.Drawing.Size(113, 20)
        Me.TDato_34.TabIndex = 54
        Me.TDato_34.Tag = "ETI_PLU"
        '
        'TDato_33
        '
        Me.TDato_33.AcceptsReturn = True
        Me.TDato_33.BackColor = System.Drawing.SystemColors.Window
        Me.TDato_33.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDato_33.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDato_33.Location = New System.Drawing.Point(128, 204)
        Me.TDato_33.MaxLength = 0
        Me.TDato_33.Name = "TDato_33"
        Me.TDato_33.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TDato_33.Size = New System.Drawing.Size(113, 20)
        Me.TDato_33.TabIndex = 52
        Me.TDato_33.Tag = "COD_ETIQUETADO"
        '
        'TDato_14
        '
        Me.TDato_14.AcceptsReturn = True
        Me.TDato_14.BackColor = System.Drawing.SystemColors.Window
        Me.TDato_14.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDato_14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDato_14.Location = New System.Drawing.Point(128, 16)
        Me.TDato_14.MaxLength = 0
        Me.TDato_14.Name = "TDato_14"
        Me.TDato_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TDato_14.Size = New System.Drawing.Size(113, 20)
        Me.TDato_14.TabIndex = 43
        Me.TDato_14.Tag = "COD_EAN"
        '
        'Label101
        '
        Me.Label101.AutoSize = True
        Me.Label101.BackColor = System.Drawing.Color.Transparent
        Me.Label101.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label101.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label101.Location = New System.Drawing.Point(8, 99)
        Me.Label101.Name = "Label101"
        Me.Label101.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label101.Size = New System.Drawing.Size(91, 13)
        Me.Label101.TabIndex = 250
        Me.Label101.Text = "EAN Fabricante 2"
        '
        'Label83
        '
        Me.Label83.AutoSize = True
        Me.Label83.BackColor = System.Drawing.Color.Transparent
        Me.Label83.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label83.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label83.Location = New System.Drawing.Point(8, 313)
        Me.Label83.Name = "Label83"
        Me.Label83.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label83.Size = New System.Drawing.Size(122, 13)
        Me.Label83.TabIndex = 207
        Me.Label83.Text = "Cod cliente etiquetadora"
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.BackColor = System.Drawing.Color.Transparent
        Me.Label56.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label56.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label56.Location = New System.Drawing.Point(8, 292)
        Me.Label56.Name = "Label56"
        Me.Label56.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label56.Size = New System.Drawing.Size(61, 13)
        Me.Label56.TabIndex = 59
        Me.Label56.Text = "Precio PVP"
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.BackColor = System.Drawing.Color.Transparent
        Me.Label60.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label60.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label60.Location = New System.Drawing.Point(8, 162)
        Me.Label60.Name = "Label60"
        Me.Label60.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label60.Size = New System.Drawing.Size(86, 13)
        Me.Label60.TabIndex = 48
        Me.Label60.Text = "Tipo EAN en GV"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.BackColor = System.Drawing.Color.Transparent
        Me.Label45.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label45.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label45.Location = New System.Drawing.Point(8, 271)
        Me.Label45.Name = "Label45"
        Me.Label45.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label45.Size = New System.Drawing.Size(101, 13)
        Me.Label45.TabIndex = 57
        Me.Label45.Text = "Etiqueta predefinida"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.BackColor = System.Drawing.Color.Transparent
        Me.Label31.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label31.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label31.Location = New System.Drawing.Point(8, 250)
        Me.Label31.Name = "Label31"
        Me.Label31.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label31.Size = New System.Drawing.Size(119, 13)
        Me.Label31.TabIndex = 55
        Me.Label31.Text = "Formato GV (parametro)"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.BackColor = System.Drawing.Color.Transparent
        Me.Label30.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label30.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label30.Location = New System.Drawing.Point(8, 229)
        Me.Label30.Name = "Label30"
        Me.Label30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label30.Size = New System.Drawing.Size(89, 13)
        Me.Label30.TabIndex = 53
        Me.Label30.Text = "PLU eti. continuo"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label29.Location = New System.Drawing.Point(8, 208)
        Me.Label29.Name = "Label29"
        Me.Label29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label29.Size = New System.Drawing.Size(93, 13)
        Me.Label29.TabIndex = 51
        Me.Label29.Text = "Código etiquetado"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(8, 141)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(92, 13)
        Me.Label12.TabIndex = 46
        Me.Label12.Text = "EAN peso (prefijo)"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(8, 120)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(103, 13)
        Me.Label11.TabIndex = 44
        Me.Label11.Text = "EAN importe (prefijo)"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(8, 20)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(77, 13)
        Me.Label10.TabIndex = 42
        Me.Label10.Text = "Código EAN13"
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.BackColor = System.Drawing.Color.Transparent
        Me.Label61.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label61.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label61.Location = New System.Drawing.Point(8, 181)
        Me.Label61.Name = "Label61"
        Me.Label61.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label61.Size = New System.Drawing.Size(237, 13)
        Me.Label61.TabIndex = 50
        Me.Label61.Text = "1: Fabricante    2:Importe    3: Peso   6:Ean fabr2"
        '
        'TabTextos
        '
        Me.TabTextos.Controls.Add(Me.Label15)
        Me.TabTextos.Controls.Add(Me.Label20)
        Me.TabTextos.Controls.Add(Me.Label16)
        Me.TabTextos.Controls.Add(Me.Label17)
        Me.TabTextos.Controls.Add(Me.Label18)
        Me.TabTextos.Controls.Add(Me.TDato_88)
        Me.TabTextos.Controls.Add(Me.Label19)
        Me.TabTextos.Controls.Add(Me.TDato_87)
        Me.TabTextos.Controls.Add(Me.Label21)
        Me.TabTextos.Controls.Add(Me.TDato_86)
        Me.TabTextos.Controls.Add(Me.Label22)
        Me.TabTextos.Controls.Add(Me.TDato_85)
        Me.TabTextos.Controls.Add(Me.Label23)
        Me.TabTextos.Controls.Add(Me.TDato_84)
        Me.TabTextos.Controls.Add(Me.Label24)
        Me.TabTextos.Controls.Add(Me.TDato_83)
        Me.TabTextos.Controls.Add(Me.Label84)
        Me.TabTextos.Controls.Add(Me.TDato_82)
        Me.TabTextos.Controls.Add(Me.Label85)
        Me.TabTextos.Controls.Add(Me.TDato_81)
        Me.TabTextos.Controls.Add(Me.Label86)
        Me.TabTextos.Controls.Add(Me.TDato_80)
        Me.TabTextos.Controls.Add(Me.Label87)
        Me.TabTextos.Controls.Add(Me.TDato_79)
        Me.TabTextos.Controls.Add(Me.Label88)
        Me.TabTextos.Controls.Add(Me.Label89)
        Me.TabTextos.Controls.Add(Me.Label90)
        Me.TabTextos.Controls.Add(Me.Label91)
        Me.TabTextos.Controls.Add(Me.Label92)
        Me.TabTextos.Controls.Add(Me.Label93)
        Me.TabTextos.Controls.Add(Me.TDato_19)
        Me.TabTextos.Controls.Add(Me.TDato_28)
        Me.TabTextos.Controls.Add(Me.TDato_20)
        Me.TabTextos.Controls.Add(Me.TDato_27)
        Me.TabTextos.Controls.Add(Me.TDato_21)
        Me.TabTextos.Controls.Add(Me.TDato_26)
        Me.TabTextos.Controls.Add(Me.TDato_22)
        Me.TabTextos.Controls.Add(Me.TDato_25)
        Me.TabTextos.Controls.Add(Me.TDato_23)
        Me.TabTextos.Controls.Add(Me.TDato_24)
        Me.TabTextos.Location = New System.Drawing.Point(4, 22)
        Me.TabTextos.Name = "TabTextos"
        Me.TabTextos.Size = New System.Drawing.Size(742, 437)
        Me.TabTextos.TabIndex = 2
        Me.TabTextos.Text = "Textos"
        Me.TabTextos.UseVisualStyleBackColor = True
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label15.Location = New System.Drawing.Point(14, 14)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(43, 13)
        Me.Label15.TabIndex = 62
        Me.Label15.Text = "Texto 1"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label20.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label20.Location = New System.Drawing.Point(14, 114)
        Me.Label20.Name = "Label20"
        Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label20.Size = New System.Drawing.Size(43, 13)
        Me.Label20.TabIndex = 72
        Me.Label20.Text = "Texto 6"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label16.Location = New System.Drawing.Point(14, 34)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(43, 13)
        Me.Label16.TabIndex = 64
        Me.Label16.Text = "Texto 2"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label17.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label17.Location = New System.Drawing.Point(14, 54)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label17.Size = New System.Drawing.Size(43, 13)
        Me.Label17.TabIndex = 66
        Me.Label17.Text = "Texto 3"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label18.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label18.Location = New System.Drawing.Point(14, 74)
        Me.Label18.Name = "Label18"
        Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label18.Size = New System.Drawing.Size(43, 13)
        Me.Label18.TabIndex = 68
        Me.Label18.Text = "Texto 4"
        '
        'TDato_88
        '
        Me.TDato_88.AcceptsReturn = True
        Me.TDato_88.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TDato_88.BackColor = System.Drawing.SystemColors.Window
        Me.TDato_88.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDato_88.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDato_88.Location = New System.Drawing.Point(66, 390)
        Me.TDato_88.MaxLength = 0
        Me.TDato_88.Name = "TDato_88"
        Me.TDato_88.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TDato_88.Size = New System.Drawing.Size(653, 20)
        Me.TDato_88.TabIndex = 234
        Me.TDato_88.Tag = "ETI_TEXTO_20"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label19.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label19.Location = New System.Drawing.Point(14, 94)
        Me.Label19.Name = "Label19"
        Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label19.Size = New System.Drawing.Size(43, 13)
        Me.Label19.TabIndex = 70
        Me.Label19.Text = "Texto 5"
        '
        'TDato_87
        '
        Me.TDato_87.AcceptsReturn = True
        Me.TDato_87.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TDato_87.BackColor = System.Drawing.SystemColors.Window
        Me.TDato_87.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDato_87.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDato_87.Location = New System.Drawing.Point(66, 370)
        Me.TDato_87.MaxLength = 0
        Me.TDato_87.Name = "TDato_87"
        Me.TDato_87.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TDato_87.Size = New System.Drawing.Size(653, 20)
        Me.TDato_87.TabIndex = 232
        Me.TDato_87.Tag = "ETI_TEXTO_19"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label21.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label21.Location = New System.Drawing.Point(14, 134)
        Me.Label21.Name = "Label21"
        Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label21.Size = New System.Drawing.Size(43, 13)
        Me.Label21.TabIndex = 74
        Me.Label21.Text = "Texto 7"
        '
        'TDato_86
        '
        Me.TDato_86.AcceptsReturn = True
        Me.TDato_86.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TDato_86.BackColor = System.Drawing.SystemColors.Window
        Me.TDato_86.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDato_86.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDato_86.Location = New System.Drawing.Point(66, 350)
        Me.TDato_86.MaxLength = 0
        Me.TDato_86.Name = "TDato_86"
        Me.TDato_86.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TDato_86.Size = New System.Drawing.Size(653, 20)
        Me.TDato_86.TabIndex = 230
        Me.TDato_86.Tag = "ETI_TEXTO_18"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label22.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label22.Location = New System.Drawing.Point(14, 154)
        Me.Label22.Name = "Label22"
        Me.Label22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label22.Size = New System.Drawing.Size(43, 13)
        Me.Label22.TabIndex = 76
        Me.Label22.Text = "Texto 8"
        '
        'TDato_85
        '
        Me.TDato_85.AcceptsReturn = True
        Me.TDato_85.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TDato_85.BackColor = System.Drawing.SystemColors.Window
        Me.TDato_85.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDato_85.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDato_85.Location = New System.Drawing.Point(66, 330)
        Me.TDato_85.MaxLength = 0
        Me.TDato_85.Name = "TDato_85"
        Me.TDato_85.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TDato_85.Size = New System.Drawing.Size(653, 20)
        Me.TDato_85.TabIndex = 228
        Me.TDato_85.Tag = "ETI_TEXTO_17"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label23.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label23.Location = New System.Drawing.Point(14, 174)
        Me.Label23.Name = "Label23"
        Me.Label23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label23.Size = New System.Drawing.Size(43, 13)
        Me.Label23.TabIndex = 78
        Me.Label23.Text = "Texto 9"
        '
        'TDato_84
        '
        Me.TDato_84.AcceptsReturn = True
        Me.TDato_84.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TDato_84.BackColor = System.Drawing.SystemColors.Window
        Me.TDato_84.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDato_84.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDato_84.Location = New System.Drawing.Point(66, 310)
        Me.TDato_84.MaxLength = 0
        Me.TDato_84.Name = "TDato_84"
        Me.TDato_84.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TDato_84.Size = New System.Drawing.Size(653, 20)
        Me.TDato_84.TabIndex = 226
        Me.TDato_84.Tag = "ETI_TEXTO_16"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label24.Location = New System.Drawing.Point(14, 214)
        Me.Label24.Name = "Label24"
        Me.Label24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label24.Size = New System.Drawing.Size(49, 13)
        Me.Label24.TabIndex = 80
        Me.Label24.Text = "Texto 11"
        '
        'TDato_83
        '
        Me.TDato_83.AcceptsReturn = True
        Me.TDato_83.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TDato_83.BackColor = System.Drawing.SystemColors.Window
        Me.TDato_83.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDato_83.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDato_83.Location = New System.Drawing.Point(66, 290)
        Me.TDato_83.MaxLength = 0
        Me.TDato_83.Name = "TDato_83"
        Me.TDato_83.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TDato_83.Size = New System.Drawing.Size(653, 20)
        Me.TDato_83.TabIndex = 224
        Me.TDato_83.Tag = "ETI_TEXTO_15"
        '
        'Label84
        '
        Me.Label84.AutoSize = True
        Me.Label84.BackColor = System.Drawing.Color.Transparent
        Me.Label84.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label84.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label84.Location = New System.Drawing.Point(14, 234)
        Me.Label84.Name = "Label84"
        Me.Label84.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label84.Size = New System.Drawing.Size(49, 13)
        Me.Label84.TabIndex = 217
        Me.Label84.Text = "Texto 12"
        '
        'TDato_82
        '
        Me.TDato_82.AcceptsReturn = True
        Me.TDato_82.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TDato_82.BackColor = System.Drawing.SystemColors.Window
        Me.TDato_82.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDato_82.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDato_82.Location = New System.Drawing.Point(66, 270)
        Me.TDato_82.MaxLength = 0
        Me.TDato_82.Name = "TDato_82"
        Me.TDato_82.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TDato_82.Size = New System.Drawing.Size(653, 20)
        Me.TDato_82.TabIndex = 222
        Me.TDato_82.Tag = "ETI_TEXTO_14"
        '
        'Label85
        '
        Me.Label85.AutoSize = True
        Me.Label85.BackColor = System.Drawing.Color.Transparent
        Me.Label85.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label85.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label85.Location = New System.Drawing.Point(14, 254)
        Me.Label85.Name = "Label85"
        Me.Label85.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label85.Size = New System.Drawing.Size(49, 13)
        Me.Label85.TabIndex = 219
        Me.Label85.Text = "Texto 13"
        '
        'TDato_81
        '
        Me.TDato_81.AcceptsReturn = True
        Me.TDato_81.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TDato_81.BackColor = System.Drawing.SystemColors.Window
        Me.TDato_81.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDato_81.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDato_81.Location = New System.Drawing.Point(66, 250)
        Me.TDato_81.MaxLength = 0
        Me.TDato_81.Name = "TDato_81"
        Me.TDato_81.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TDato_81.Size = New System.Drawing.Size(653, 20)
        Me.TDato_81.TabIndex = 220
        Me.TDato_81.Tag = "ETI_TEXTO_13"
        '
        'Label86
        '
        Me.Label86.AutoSize = True
        Me.Label86.BackColor = System.Drawing.Color.Transparent
        Me.Label86.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label86.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label86.Location = New System.Drawing.Point(14, 274)
        Me.Label86.Name = "Label86"
        Me.Label86.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label86.Size = New System.Drawing.Size(49, 13)
        Me.Label86.TabIndex = 221
        Me.Label86.Text = "Texto 14"
        '
        'TDato_80
        '
        Me.TDato_80.AcceptsReturn = True
        Me.TDato_80.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TDato_80.BackColor = System.Drawing.SystemColors.Window
        Me.TDato_80.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDato_80.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDato_80.Location = New System.Drawing.Point(66, 230)
        Me.TDato_80.MaxLength = 0
        Me.TDato_80.Name = "TDato_80"
        Me.TDato_80.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TDato_80.Size = New System.Drawing.Size(653, 20)
        Me.TDato_80.TabIndex = 218
        Me.TDato_80.Tag = "ETI_TEXTO_12"
        '
        'Label87
        '
        Me.Label87.AutoSize = True
        Me.Label87.BackColor = System.Drawing.Color.Transparent
        Me.Label87.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label87.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label87.Location = New System.Drawing.Point(14, 294)
        Me.Label87.Name = "Label87"
        Me.Label87.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label87.Size = New System.Drawing.Size(49, 13)
        Me.Label87.TabIndex = 223
        Me.Label87.Text = "Texto 15"
        '
        'TDato_79
        '
        Me.TDato_79.AcceptsReturn = True
        Me.TDato_79.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TDato_79.BackColor = System.Drawing.SystemColors.Window
        Me.TDato_79.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDato_79.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDato_79.Location = New System.Drawing.Point(66, 210)
        Me.TDato_79.MaxLength = 0
        Me.TDato_79.Name = "TDato_79"
        Me.TDato_79.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TDato_79.Size = New System.Drawing.Size(653, 20)
        Me.TDato_79.TabIndex = 216
        Me.TDato_79.Tag = "ETI_TEXTO_11"
        '
        'Label88
        '
        Me.Label88.AutoSize = True
        Me.Label88.BackColor = System.Drawing.Color.Transparent
        Me.Label88.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label88.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label88.Location = New System.Drawing.Point(14, 314)
        Me.Label88.Name = "Label88"
        Me.Label88.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label88.Size = New System.Drawing.Size(49, 13)
        Me.Label88.TabIndex = 225
        Me.Label88.Text = "Texto 16"
        '
        'Label89
        '
        Me.Label89.AutoSize = True
        Me.Label89.BackColor = System.Drawing.Color.Transparent
        Me.Label89.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label89.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label89.Location = New System.Drawing.Point(14, 334)
        Me.Label89.Name = "Label89"
        Me.Label89.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label89.Size = New System.Drawing.Size(49, 13)
        Me.Label89.TabIndex = 227
        Me.Label89.Text = "Texto 17"
        '
        'Label90
        '
        Me.Label90.AutoSize = True
        Me.Label90.BackColor = System.Drawing.Color.Transparent
        Me.Label90.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label90.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label90.Location = New System.Drawing.Point(14, 354)
        Me.Label90.Name = "Label90"
        Me.Label90.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label90.Size = New System.Drawing.Size(49, 13)
        Me.Label90.TabIndex = 229
        Me.Label90.Text = "Texto 18"
        '
        'Label91
        '
        Me.Label91.AutoSize = True
        Me.Label91.BackColor = System.Drawing.Color.Transparent
        Me.Label91.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label91.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label91.Location = New System.Drawing.Point(14, 374)
        Me.Label91.Name = "Label91"
        Me.Label91.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label91.Size = New System.Drawing.Size(49, 13)
        Me.Label91.TabIndex = 231
        Me.Label91.Text = "Texto 19"
        '
        'Label92
        '
        Me.Label92.AutoSize = True
        Me.Label92.BackColor = System.Drawing.Color.Transparent
        Me.Label92.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label92.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label92.Location = New System.Drawing.Point(14, 394)
        Me.Label92.Name = "Label92"
        Me.Label92.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label92.Size = New System.Drawing.Size(49, 13)
        Me.Label92.TabIndex = 233
        Me.Label92.Text = "Texto 20"
        '
        'Label93
        '
        Me.Label93.AutoSize = True
        Me.Label93.BackColor = System.Drawing.Color.Transparent
        Me.Label93.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label93.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label93.Location = New System.Drawing.Point(14, 194)
        Me.Label93.Name = "Label93"
        Me.Label93.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label93.Size = New System.Drawing.Size(49, 13)
        Me.Label93.TabIndex = 235
        Me.Label93.Text = "Texto 10"
        '
        'TDato_19
        '
        Me.TDato_19.AcceptsReturn = True
        Me.TDato_19.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TDato_19.BackColor = System.Drawing.SystemColors.Window
        Me.TDato_19.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDato_19.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDato_19.Location = New System.Drawing.Point(66, 10)
        Me.TDato_19.MaxLength = 0
        Me.TDato_19.Name = "TDato_19"
        Me.TDato_19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TDato_19.Size = New System.Drawing.Size(653, 20)
        Me.TDato_19.TabIndex = 63
        Me.TDato_19.Tag = "ETI_TEXTO_1"
        '
        'TDato_28
        '
        Me.TDato_28.AcceptsReturn = True
        Me.TDato_28.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TDato_28.BackColor = System.Drawing.SystemColors.Window
        Me.TDato_28.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDato_28.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDato_28.Location = New System.Drawing.Point(66, 190)
        Me.TDato_28.MaxLength = 0
        Me.TDato_28.Name = "TDato_28"
        Me.TDato_28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TDato_28.Size = New System.Drawing.Size(653, 20)
        Me.TDato_28.TabIndex = 81
        Me.TDato_28.Tag = "ETI_TEXTO_10"
        '
        'TDato_20
        '
        Me.TDato_20.AcceptsReturn = True
        Me.TDato_20.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TDato_20.BackColor = System.Drawing.SystemColors.Window
        Me.TDato_20.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDato_20.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDato_20.Location = New System.Drawing.Point(66, 30)
        Me.TDato_20.MaxLength = 0
        Me.TDato_20.Name = "TDato_20"
        Me.TDato_20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TDato_20.Size = New System.Drawing.Size(653, 20)
        Me.TDato_20.TabIndex = 65
        Me.TDato_20.Tag = "ETI_TEXTO_2"
        '
        'TDato_27
        '
        Me.TDato_27.AcceptsReturn = True
        Me.TDato_27.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TDato_27.BackColor = System.Drawing.SystemColors.Window
        Me.TDato_27.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDato_27.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDato_27.Location = New System.Drawing.Point(66, 170)
        Me.TDato_27.MaxLength = 0
        Me.TDato_27.Name = "TDato_27"
        Me.TDato_27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TDato_27.Size = New System.Drawing.Size(653, 20)
        Me.TDato_27.TabIndex = 79
        Me.TDato_27.Tag = "ETI_TEXTO_9"
        '
        'TDato_21
        '
        Me.TDato_21.AcceptsReturn = True
        Me.TDato_21.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TDato_21.BackColor = System.Drawing.SystemColors.Window
        Me.TDato_21.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDato_21.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDato_21.Location = New System.Drawing.Point(66, 50)
        Me.TDato_21.MaxLength = 0
        Me.TDato_21.Name = "TDato_21"
        Me.TDato_21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TDato_21.Size = New System.Drawing.Size(653, 20)
        Me.TDato_21.TabIndex = 67
        Me.TDato_21.Tag = "ETI_TEXTO_3"
        '
        'TDato_26
        '
        Me.TDato_26.AcceptsReturn = True
        Me.TDato_26.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TDato_26.BackColor = System.Drawing.SystemColors.Window
        Me.TDato_26.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDato_26.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDato_26.Location = New System.Drawing.Point(66, 150)
        Me.TDato_26.MaxLength = 0
        Me.TDato_26.Name = "TDato_26"
        Me.TDato_26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TDato_26.Size = New System.Drawing.Size(653, 20)
        Me.TDato_26.TabIndex = 77
        Me.TDato_26.Tag = "ETI_TEXTO_8"
        '
        'TDato_22
        '
        Me.TDato_22.AcceptsReturn = True
        Me.TDato_22.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TDato_22.BackColor = System.Drawing.SystemColors.Window
        Me.TDato_22.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDato_22.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDato_22.Location = New System.Drawing.Point(66, 70)
        Me.TDato_22.MaxLength = 0
        Me.TDato_22.Name = "TDato_22"
        Me.TDato_22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TDato_22.Size = New System.Drawing.Size(653, 20)
        Me.TDato_22.TabIndex = 69
        Me.TDato_22.Tag = "ETI_TEXTO_4"
        '
        'TDato_25
        '
        Me.TDato_25.AcceptsReturn = True
        Me.TDato_25.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TDato_25.BackColor = System.Drawing.SystemColors.Window
        Me.TDato_25.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDato_25.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDato_25.Location = New System.Drawing.Point(66, 130)
        Me.TDato_25.MaxLength = 0
        Me.TDato_25.Name = "TDato_25"
        Me.TDato_25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TDato_25.Size = New System.Drawing.Size(653, 20)
        Me.TDato_25.TabIndex = 75
        Me.TDato_25.Tag = "ETI_TEXTO_7"
        '
        'TDato_23
        '
        Me.TDato_23.AcceptsReturn = True
        Me.TDato_23.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TDato_23.BackColor = System.Drawing.SystemColors.Window
        Me.TDato_23.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDato_23.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDato_23.Location = New System.Drawing.Point(66, 90)
        Me.TDato_23.MaxLength = 0
        Me.TDato_23.Name = "TDato_23"
        Me.TDato_23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TDato_23.Size = New System.Drawing.Size(653, 20)
        Me.TDato_23.TabIndex = 71
        Me.TDato_23.Tag = "ETI_TEXTO_5"
        '
        'TDato_24
        '
        Me.TDato_24.AcceptsReturn = True
        Me.TDato_24.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TDato_24.BackColor = System.Drawing.SystemColors.Window
        Me.TDato_24.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDato_24.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDato_24.Location = New System.Drawing.Point(66, 110)
        Me.TDato_24.MaxLength = 0
        Me.TDato_24.Name = "TDato_24"
        Me.TDato_24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TDato_24.Size = New System.Drawing.Size(653, 20)
        Me.TDato_24.TabIndex = 73
        Me.TDato_24.Tag = "ETI_TEXTO_6"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.FrIdiomas)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(756, 486)
        Me.TabPage2.TabIndex = 2
        Me.TabPage2.Text = "Idiomas"
        Me.TabPage2.UseVisualStyleBackColor = True
        Me.TabPage2.Visible = False
        '
        'FrIdiomas
        '
        Me.FrIdiomas.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FrIdiomas.BackColor = System.Drawing.Color.Transparent
        Me.FrIdiomas.Controls.Add(Me.TDato_10)
        Me.FrIdiomas.Controls.Add(Me.TDato_9)
        Me.FrIdiomas.Controls.Add(Me.TDato_8)
        Me.FrIdiomas.Controls.Add(Me.TDato_7)
        Me.FrIdiomas.Controls.Add(Me.TDato_6)
        Me.FrIdiomas.Controls.Add(Me.TDato_5)
        Me.FrIdiomas.Controls.Add(Me.TDato_4)
        Me.FrIdiomas.Controls.Add(Me.TDato_3)
        Me.FrIdiomas.Controls.Add(Me.LIdioma9)
        Me.FrIdiomas.Controls.Add(Me.LIdioma8)
        Me.FrIdiomas.Controls.Add(Me.LIdioma7)
        Me.FrIdiomas.Controls.Add(Me.LIdioma6)
        Me.FrIdiomas.Controls.Add(Me.LIdioma5)
        Me.FrIdiomas.Controls.Add(Me.LIdioma4)
        Me.FrIdiomas.Controls.Add(Me.LIdioma3)
        Me.FrIdiomas.Controls.Add(Me.LIdioma2)
        Me.FrIdiomas.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FrIdiomas.Location = New System.Drawing.Point(4, 8)
        Me.FrIdiomas.Name = "FrIdiomas"
        Me.FrIdiomas.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrIdiomas.Size = New System.Drawing.Size(745, 455)
        Me.FrIdiomas.TabIndex = 82
        Me.FrIdiomas.TabStop = False
        '
        'TDato_10
        '
        Me.TDato_10.AcceptsReturn = True
        Me.TDato_10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TDato_10.BackColor = System.Drawing.SystemColors.Window
        Me.TDato_10.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDato_10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDato_10.Location = New System.Drawing.Point(73, 159)
        Me.TDato_10.MaxLength = 0
        Me.TDato_10.Name = "TDato_10"
        Me.TDato_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TDato_10.Size = New System.Drawing.Size(657, 20)
        Me.TDato_10.TabIndex = 98
        Me.TDato_10.Tag = "IDIOMA_9"
        '
        'TDato_9
        '
        Me.TDato_9.AcceptsReturn = True
        Me.TDato_9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TDato_9.BackColor = System.Drawing.SystemColors.Window
        Me.TDato_9.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDato_9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDato_9.Location = New System.Drawing.Point(73, 138)
        Me.TDato_9.MaxLength = 0
        Me.TDato_9.Name = "TDato_9"
        Me.TDato_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TDato_9.Size = New System.Drawing.Size(657, 20)
        Me.TDato_9.TabIndex = 96
        Me.TDato_9.Tag = "IDIOMA_8"
        '
        'TDato_8
        '
        Me.TDato_8.AcceptsReturn = True
        Me.TDato_8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TDato_8.BackColor = System.Drawing.SystemColors.Window
        Me.TDato_8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDato_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDato_8.Location = New System.Drawing.Point(73, 117)
        Me.TDato_8.MaxLength = 0
        Me.TDato_8.Name = "TDato_8"
        Me.TDato_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TDato_8.Size = New System.Drawing.Size(657, 20)
        Me.TDato_8.TabIndex = 94
        Me.TDato_8.Tag = "IDIOMA_7"
        '
        'TDato_7
        '
        Me.TDato_7.AcceptsReturn = True
        Me.TDato_7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TDato_7.BackColor = System.Drawing.SystemColors.Window
        Me.TDato_7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDato_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDato_7.Location = New System.Drawing.Point(73, 96)
        Me.TDato_7.MaxLength = 0
        Me.TDato_7.Name = "TDato_7"
        Me.TDato_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TDato_7.Size = New System.Drawing.Size(657, 20)
        Me.TDato_7.TabIndex = 92
        Me.TDato_7.Tag = "IDIOMA_6"
        '
        'TDato_6
        '
        Me.TDato_6.AcceptsReturn = True
        Me.TDato_6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TDato_6.BackColor = System.Drawing.SystemColors.Window
        Me.TDato_6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDato_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDato_6.Location = New System.Drawing.Point(73, 75)
        Me.TDato_6.MaxLength = 0
        Me.TDato_6.Name = "TDato_6"
        Me.TDato_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TDato_6.Size = New System.Drawing.Size(657, 20)
        Me.TDato_6.TabIndex = 90
        Me.TDato_6.Tag = "IDIOMA_5"
        '
        'TDato_5
        '
        Me.TDato_5.AcceptsReturn = True
        Me.TDato_5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TDato_5.BackColor = System.Drawing.SystemColors.Window
        Me.TDato_5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDato_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDato_5.Location = New System.Drawing.Point(73, 54)
        Me.TDato_5.MaxLength = 0
        Me.TDato_5.Name = "TDato_5"
        Me.TDato_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TDato_5.Size = New System.Drawing.Size(657, 20)
        Me.TDato_5.TabIndex = 88
        Me.TDato_5.Tag = "IDIOMA_4"
        '
        'TDato_4
        '
        Me.TDato_4.AcceptsReturn = True
        Me.TDato_4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TDato_4.BackColor = System.Drawing.SystemColors.Window
        Me.TDato_4.Cursor = System.Windows.Forms.Cursors.IBeam
    End Sub

End Class
End Namespace
