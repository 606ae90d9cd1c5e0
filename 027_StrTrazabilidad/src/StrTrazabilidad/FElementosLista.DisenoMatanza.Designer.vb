Namespace StrTrazabilidad
Partial Class FElementosLista
	Inherits System.Windows.Forms.Form

	'Nota: el Diseñador de Windows Forms necesita el siguiente procedimiento
	'Se puede modificar usando el Diseñador de Windows Forms.  
	'No lo modifique con el editor de código.
	<System.Diagnostics.DebuggerStepThrough()>
	Private Sub InitializeComponentPart3()
		Me.GrAgrupacion.ForeColor = System.Drawing.SystemColors.Highlight
		Me.GrAgrupacion.Location = New System.Drawing.Point(420, 406)
		Me.GrAgrupacion.Name = "GrAgrupacion"
		Me.GrAgrupacion.Size = New System.Drawing.Size(236, 109)
		Me.GrAgrupacion.TabIndex = 43
		Me.GrAgrupacion.TabStop = False
		Me.GrAgrupacion.Text = "AGRUPACION"
		'
		'TDespiece
		'
		Me.TDespiece.AcceptsReturn = True
		Me.TDespiece.BackColor = System.Drawing.SystemColors.Window
		Me.TDespiece.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.TDespiece.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TDespiece.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.TDespiece.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TDespiece.Location = New System.Drawing.Point(71, 82)
		Me.TDespiece.MaxLength = 0
		Me.TDespiece.Name = "TDespiece"
		Me.TDespiece.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TDespiece.Size = New System.Drawing.Size(112, 20)
		Me.TDespiece.TabIndex = 37
		'
		'Label52
		'
		Me.Label52.AutoSize = True
		Me.Label52.BackColor = System.Drawing.Color.Transparent
		Me.Label52.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label52.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label52.Location = New System.Drawing.Point(1, 86)
		Me.Label52.Name = "Label52"
		Me.Label52.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label52.Size = New System.Drawing.Size(52, 13)
		Me.Label52.TabIndex = 38
		Me.Label52.Text = "Despiece"
		'
		'BDespiece
		'
		Me.BDespiece.BackColor = System.Drawing.SystemColors.Control
		Me.BDespiece.Cursor = System.Windows.Forms.Cursors.Default
		Me.BDespiece.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.BDespiece.ForeColor = System.Drawing.SystemColors.ControlText
		Me.BDespiece.Location = New System.Drawing.Point(184, 82)
		Me.BDespiece.Name = "BDespiece"
		Me.BDespiece.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.BDespiece.Size = New System.Drawing.Size(33, 21)
		Me.BDespiece.TabIndex = 36
		Me.BDespiece.TabStop = False
		Me.BDespiece.Text = "..."
		Me.BDespiece.UseVisualStyleBackColor = False
		'
		'TPalet
		'
		Me.TPalet.AcceptsReturn = True
		Me.TPalet.BackColor = System.Drawing.SystemColors.Window
		Me.TPalet.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.TPalet.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TPalet.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.TPalet.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TPalet.Location = New System.Drawing.Point(71, 40)
		Me.TPalet.MaxLength = 0
		Me.TPalet.Name = "TPalet"
		Me.TPalet.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TPalet.Size = New System.Drawing.Size(146, 20)
		Me.TPalet.TabIndex = 28
		'
		'Label40
		'
		Me.Label40.AutoSize = True
		Me.Label40.BackColor = System.Drawing.Color.Transparent
		Me.Label40.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label40.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label40.Location = New System.Drawing.Point(2, 42)
		Me.Label40.Name = "Label40"
		Me.Label40.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label40.Size = New System.Drawing.Size(31, 13)
		Me.Label40.TabIndex = 29
		Me.Label40.Text = "Palet"
		'
		'TPartidaT
		'
		Me.TPartidaT.AcceptsReturn = True
		Me.TPartidaT.BackColor = System.Drawing.SystemColors.Window
		Me.TPartidaT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.TPartidaT.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TPartidaT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.TPartidaT.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TPartidaT.Location = New System.Drawing.Point(71, 61)
		Me.TPartidaT.MaxLength = 0
		Me.TPartidaT.Name = "TPartidaT"
		Me.TPartidaT.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TPartidaT.Size = New System.Drawing.Size(112, 20)
		Me.TPartidaT.TabIndex = 33
		'
		'Label16
		'
		Me.Label16.AutoSize = True
		Me.Label16.BackColor = System.Drawing.Color.Transparent
		Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label16.Location = New System.Drawing.Point(1, 65)
		Me.Label16.Name = "Label16"
		Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label16.Size = New System.Drawing.Size(72, 13)
		Me.Label16.TabIndex = 34
		Me.Label16.Text = "Partida transf."
		'
		'TGrupoCaja
		'
		Me.TGrupoCaja.AcceptsReturn = True
		Me.TGrupoCaja.BackColor = System.Drawing.SystemColors.Window
		Me.TGrupoCaja.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.TGrupoCaja.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TGrupoCaja.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.TGrupoCaja.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TGrupoCaja.Location = New System.Drawing.Point(71, 19)
		Me.TGrupoCaja.MaxLength = 0
		Me.TGrupoCaja.Name = "TGrupoCaja"
		Me.TGrupoCaja.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TGrupoCaja.Size = New System.Drawing.Size(146, 20)
		Me.TGrupoCaja.TabIndex = 34
		'
		'Label38
		'
		Me.Label38.AutoSize = True
		Me.Label38.BackColor = System.Drawing.Color.Transparent
		Me.Label38.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label38.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label38.Location = New System.Drawing.Point(2, 21)
		Me.Label38.Name = "Label38"
		Me.Label38.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label38.Size = New System.Drawing.Size(59, 13)
		Me.Label38.TabIndex = 35
		Me.Label38.Text = "Grupo caja"
		'
		'BPartida
		'
		Me.BPartida.BackColor = System.Drawing.SystemColors.Control
		Me.BPartida.Cursor = System.Windows.Forms.Cursors.Default
		Me.BPartida.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.BPartida.ForeColor = System.Drawing.SystemColors.ControlText
		Me.BPartida.Location = New System.Drawing.Point(184, 61)
		Me.BPartida.Name = "BPartida"
		Me.BPartida.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.BPartida.Size = New System.Drawing.Size(33, 21)
		Me.BPartida.TabIndex = 32
		Me.BPartida.TabStop = False
		Me.BPartida.Text = "..."
		Me.BPartida.UseVisualStyleBackColor = False
		'
		'GrMatanza
		'
		Me.GrMatanza.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.GrMatanza.Controls.Add(Me.TMatVLinea)
		Me.GrMatanza.Controls.Add(Me.LMatVLinea)
		Me.GrMatanza.Controls.Add(Me.TMatVId)
		Me.GrMatanza.Controls.Add(Me.Label63)
		Me.GrMatanza.Controls.Add(Me.TNrsMat)
		Me.GrMatanza.Controls.Add(Me.Label43)
		Me.GrMatanza.Controls.Add(Me.TPaisMat)
		Me.GrMatanza.Controls.Add(Me.TCrotalPropio)
		Me.GrMatanza.Controls.Add(Me.Label39)
		Me.GrMatanza.Controls.Add(Me.Label37)
		Me.GrMatanza.Controls.Add(Me.TCrotal)
		Me.GrMatanza.Controls.Add(Me.Label35)
		Me.GrMatanza.Controls.Add(Me.TIdMatanza)
		Me.GrMatanza.Controls.Add(Me.Label34)
		Me.GrMatanza.Controls.Add(Me.TNumeroMatanza)
		Me.GrMatanza.Controls.Add(Me.Label31)
		Me.GrMatanza.Controls.Add(Me.TFechaMatanzaHasta)
		Me.GrMatanza.Controls.Add(Me.TFechaMatanzaDesde)
		Me.GrMatanza.Controls.Add(Me.LFecha_5)
		Me.GrMatanza.Controls.Add(Me.LFecha_4)
		Me.GrMatanza.Controls.Add(Me.BFechaMatanzaHasta)
		Me.GrMatanza.Controls.Add(Me.BFechaMatanzaDesde)
		Me.GrMatanza.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.GrMatanza.ForeColor = System.Drawing.SystemColors.Highlight
		Me.GrMatanza.Location = New System.Drawing.Point(413, 125)
		Me.GrMatanza.Name = "GrMatanza"
		Me.GrMatanza.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.GrMatanza.Size = New System.Drawing.Size(383, 111)
		Me.GrMatanza.TabIndex = 31
		Me.GrMatanza.TabStop = False
		Me.GrMatanza.Text = "Datos de sacrificio"
		Me.GrMatanza.Visible = False
		'
		'TMatVLinea
		'
		Me.TMatVLinea.AcceptsReturn = True
		Me.TMatVLinea.BackColor = System.Drawing.SystemColors.Window
		Me.TMatVLinea.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.TMatVLinea.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TMatVLinea.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.TMatVLinea.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TMatVLinea.Location = New System.Drawing.Point(331, 83)
		Me.TMatVLinea.MaxLength = 0
		Me.TMatVLinea.Name = "TMatVLinea"
		Me.TMatVLinea.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TMatVLinea.Size = New System.Drawing.Size(47, 20)
		Me.TMatVLinea.TabIndex = 48
		Me.TMatVLinea.Visible = False
		'
		'LMatVLinea
		'
		Me.LMatVLinea.AutoSize = True
		Me.LMatVLinea.BackColor = System.Drawing.Color.Transparent
		Me.LMatVLinea.Cursor = System.Windows.Forms.Cursors.Default
		Me.LMatVLinea.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LMatVLinea.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LMatVLinea.Location = New System.Drawing.Point(298, 87)
		Me.LMatVLinea.Name = "LMatVLinea"
		Me.LMatVLinea.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LMatVLinea.Size = New System.Drawing.Size(35, 13)
		Me.LMatVLinea.TabIndex = 49
		Me.LMatVLinea.Text = "Línea"
		Me.ToolTip1.SetToolTip(Me.LMatVLinea, "N.R.S.Matadero")
		Me.LMatVLinea.Visible = False
		'
		'TMatVId
		'
		Me.TMatVId.AcceptsReturn = True
		Me.TMatVId.BackColor = System.Drawing.SystemColors.Window
		Me.TMatVId.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.TMatVId.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TMatVId.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.TMatVId.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TMatVId.Location = New System.Drawing.Point(245, 83)
		Me.TMatVId.MaxLength = 0
		Me.TMatVId.Name = "TMatVId"
		Me.TMatVId.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TMatVId.Size = New System.Drawing.Size(52, 20)
		Me.TMatVId.TabIndex = 46
		'
		'Label63
		'
		Me.Label63.AutoSize = True
		Me.Label63.BackColor = System.Drawing.Color.Transparent
		Me.Label63.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label63.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label63.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label63.Location = New System.Drawing.Point(188, 87)
		Me.Label63.Name = "Label63"
		Me.Label63.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label63.Size = New System.Drawing.Size(51, 13)
		Me.Label63.TabIndex = 47
		Me.Label63.Text = "Id partida"
		'
		'TNrsMat
		'
		Me.TNrsMat.AcceptsReturn = True
		Me.TNrsMat.BackColor = System.Drawing.SystemColors.Window
		Me.TNrsMat.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.TNrsMat.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TNrsMat.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.TNrsMat.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TNrsMat.Location = New System.Drawing.Point(331, 62)
		Me.TNrsMat.MaxLength = 0
		Me.TNrsMat.Name = "TNrsMat"
		Me.TNrsMat.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TNrsMat.Size = New System.Drawing.Size(47, 20)
		Me.TNrsMat.TabIndex = 44
		'
		'Label43
		'
		Me.Label43.AutoSize = True
		Me.Label43.BackColor = System.Drawing.Color.Transparent
		Me.Label43.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label43.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label43.Location = New System.Drawing.Point(297, 66)
		Me.Label43.Name = "Label43"
		Me.Label43.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label43.Size = New System.Drawing.Size(36, 13)
		Me.Label43.TabIndex = 45
		Me.Label43.Text = "N.R.S"
		Me.ToolTip1.SetToolTip(Me.Label43, "N.R.S.Matadero")
		'
		'TPaisMat
		'
		Me.TPaisMat.AcceptsReturn = True
		Me.TPaisMat.BackColor = System.Drawing.SystemColors.Window
		Me.TPaisMat.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.TPaisMat.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TPaisMat.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.TPaisMat.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TPaisMat.Location = New System.Drawing.Point(245, 62)
		Me.TPaisMat.MaxLength = 0
		Me.TPaisMat.Name = "TPaisMat"
		Me.TPaisMat.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TPaisMat.Size = New System.Drawing.Size(52, 20)
		Me.TPaisMat.TabIndex = 30
		'
		'TCrotalPropio
		'
		Me.TCrotalPropio.AcceptsReturn = True
		Me.TCrotalPropio.BackColor = System.Drawing.SystemColors.Window
		Me.TCrotalPropio.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.TCrotalPropio.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TCrotalPropio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.TCrotalPropio.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TCrotalPropio.Location = New System.Drawing.Point(245, 41)
		Me.TCrotalPropio.MaxLength = 0
		Me.TCrotalPropio.Name = "TCrotalPropio"
		Me.TCrotalPropio.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TCrotalPropio.Size = New System.Drawing.Size(133, 20)
		Me.TCrotalPropio.TabIndex = 42
		'
		'Label39
		'
		Me.Label39.AutoSize = True
		Me.Label39.BackColor = System.Drawing.Color.Transparent
		Me.Label39.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label39.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label39.Location = New System.Drawing.Point(169, 66)
		Me.Label39.Name = "Label39"
		Me.Label39.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label39.Size = New System.Drawing.Size(75, 13)
		Me.Label39.TabIndex = 31
		Me.Label39.Text = "Sacrificado en"
		'
		'Label37
		'
		Me.Label37.AutoSize = True
		Me.Label37.BackColor = System.Drawing.Color.Transparent
		Me.Label37.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label37.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label37.Location = New System.Drawing.Point(177, 43)
		Me.Label37.Name = "Label37"
		Me.Label37.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label37.Size = New System.Drawing.Size(66, 13)
		Me.Label37.TabIndex = 43
		Me.Label37.Text = "Crotal propio"
		'
		'TCrotal
		'
		Me.TCrotal.AcceptsReturn = True
		Me.TCrotal.BackColor = System.Drawing.SystemColors.Window
		Me.TCrotal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.TCrotal.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TCrotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.TCrotal.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TCrotal.Location = New System.Drawing.Point(245, 20)
		Me.TCrotal.MaxLength = 0
		Me.TCrotal.Name = "TCrotal"
		Me.TCrotal.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TCrotal.Size = New System.Drawing.Size(133, 20)
		Me.TCrotal.TabIndex = 40
		'
		'Label35
		'
		Me.Label35.AutoSize = True
		Me.Label35.BackColor = System.Drawing.Color.Transparent
		Me.Label35.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label35.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label35.Location = New System.Drawing.Point(204, 22)
		Me.Label35.Name = "Label35"
		Me.Label35.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label35.Size = New System.Drawing.Size(34, 13)
		Me.Label35.TabIndex = 41
		Me.Label35.Text = "Crotal"
		'
		'TIdMatanza
		'
		Me.TIdMatanza.AcceptsReturn = True
		Me.TIdMatanza.BackColor = System.Drawing.SystemColors.Window
		Me.TIdMatanza.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.TIdMatanza.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TIdMatanza.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.TIdMatanza.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TIdMatanza.Location = New System.Drawing.Point(68, 83)
		Me.TIdMatanza.MaxLength = 0
		Me.TIdMatanza.Name = "TIdMatanza"
		Me.TIdMatanza.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TIdMatanza.Size = New System.Drawing.Size(100, 20)
		Me.TIdMatanza.TabIndex = 38
		'
		'Label34
		'
		Me.Label34.AutoSize = True
		Me.Label34.BackColor = System.Drawing.Color.Transparent
		Me.Label34.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label34.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label34.Location = New System.Drawing.Point(6, 87)
		Me.Label34.Name = "Label34"
		Me.Label34.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label34.Size = New System.Drawing.Size(61, 13)
		Me.Label34.TabIndex = 39
		Me.Label34.Text = "ID matanza"
		'
		'TNumeroMatanza
		'
		Me.TNumeroMatanza.AcceptsReturn = True
		Me.TNumeroMatanza.BackColor = System.Drawing.SystemColors.Window
		Me.TNumeroMatanza.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.TNumeroMatanza.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TNumeroMatanza.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.TNumeroMatanza.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TNumeroMatanza.Location = New System.Drawing.Point(68, 62)
		Me.TNumeroMatanza.MaxLength = 0
		Me.TNumeroMatanza.Name = "TNumeroMatanza"
		Me.TNumeroMatanza.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TNumeroMatanza.Size = New System.Drawing.Size(100, 20)
		Me.TNumeroMatanza.TabIndex = 36
		'
		'Label31
		'
		Me.Label31.AutoSize = True
		Me.Label31.BackColor = System.Drawing.Color.Transparent
		Me.Label31.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label31.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label31.Location = New System.Drawing.Point(6, 66)
		Me.Label31.Name = "Label31"
		Me.Label31.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label31.Size = New System.Drawing.Size(62, 13)
		Me.Label31.TabIndex = 37
		Me.Label31.Text = "Nº matanza"
		'
		'TFechaMatanzaHasta
		'
		Me.TFechaMatanzaHasta.AcceptsReturn = True
		Me.TFechaMatanzaHasta.BackColor = System.Drawing.SystemColors.Window
		Me.TFechaMatanzaHasta.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.TFechaMatanzaHasta.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TFechaMatanzaHasta.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.TFechaMatanzaHasta.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TFechaMatanzaHasta.Location = New System.Drawing.Point(68, 41)
		Me.TFechaMatanzaHasta.MaxLength = 0
		Me.TFechaMatanzaHasta.Name = "TFechaMatanzaHasta"
		Me.TFechaMatanzaHasta.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TFechaMatanzaHasta.Size = New System.Drawing.Size(68, 20)
		Me.TFechaMatanzaHasta.TabIndex = 31
		'
		'TFechaMatanzaDesde
		'
		Me.TFechaMatanzaDesde.AcceptsReturn = True
		Me.TFechaMatanzaDesde.BackColor = System.Drawing.SystemColors.Window
		Me.TFechaMatanzaDesde.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.TFechaMatanzaDesde.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TFechaMatanzaDesde.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.TFechaMatanzaDesde.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TFechaMatanzaDesde.Location = New System.Drawing.Point(68, 20)
		Me.TFechaMatanzaDesde.MaxLength = 0
		Me.TFechaMatanzaDesde.Name = "TFechaMatanzaDesde"
		Me.TFechaMatanzaDesde.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TFechaMatanzaDesde.Size = New System.Drawing.Size(68, 20)
		Me.TFechaMatanzaDesde.TabIndex = 33
		'
		'LFecha_5
		'
		Me.LFecha_5.AutoSize = True
		Me.LFecha_5.BackColor = System.Drawing.Color.Transparent
		Me.LFecha_5.Cursor = System.Windows.Forms.Cursors.Default
		Me.LFecha_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LFecha_5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LFecha_5.Location = New System.Drawing.Point(4, 24)
		Me.LFecha_5.Name = "LFecha_5"
		Me.LFecha_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LFecha_5.Size = New System.Drawing.Size(38, 13)
		Me.LFecha_5.TabIndex = 35
		Me.LFecha_5.Text = "Desde"
		'
		'LFecha_4
		'
		Me.LFecha_4.AutoSize = True
		Me.LFecha_4.BackColor = System.Drawing.Color.Transparent
		Me.LFecha_4.Cursor = System.Windows.Forms.Cursors.Default
		Me.LFecha_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LFecha_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LFecha_4.Location = New System.Drawing.Point(4, 45)
		Me.LFecha_4.Name = "LFecha_4"
		Me.LFecha_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LFecha_4.Size = New System.Drawing.Size(35, 13)
		Me.LFecha_4.TabIndex = 34
		Me.LFecha_4.Text = "Hasta"
		'
		'BFechaMatanzaHasta
		'
		Me.BFechaMatanzaHasta.BackColor = System.Drawing.SystemColors.Control
		Me.BFechaMatanzaHasta.Cursor = System.Windows.Forms.Cursors.Default
		Me.BFechaMatanzaHasta.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.BFechaMatanzaHasta.ForeColor = System.Drawing.SystemColors.ControlText
		Me.BFechaMatanzaHasta.Location = New System.Drawing.Point(136, 41)
		Me.BFechaMatanzaHasta.Name = "BFechaMatanzaHasta"
		Me.BFechaMatanzaHasta.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.BFechaMatanzaHasta.Size = New System.Drawing.Size(33, 21)
		Me.BFechaMatanzaHasta.TabIndex = 30
		Me.BFechaMatanzaHasta.TabStop = False
		Me.BFechaMatanzaHasta.Text = "..."
		Me.BFechaMatanzaHasta.UseVisualStyleBackColor = False
		'
		'BFechaMatanzaDesde
		'
		Me.BFechaMatanzaDesde.BackColor = System.Drawing.SystemColors.Control
		Me.BFechaMatanzaDesde.Cursor = System.Windows.Forms.Cursors.Default
		Me.BFechaMatanzaDesde.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.BFechaMatanzaDesde.ForeColor = System.Drawing.SystemColors.ControlText
		Me.BFechaMatanzaDesde.Location = New System.Drawing.Point(136, 20)
		Me.BFechaMatanzaDesde.Name = "BFechaMatanzaDesde"
		Me.BFechaMatanzaDesde.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.BFechaMatanzaDesde.Size = New System.Drawing.Size(33, 21)
		Me.BFechaMatanzaDesde.TabIndex = 32
		Me.BFechaMatanzaDesde.TabStop = False
		Me.BFechaMatanzaDesde.Text = "..."
		Me.BFechaMatanzaDesde.UseVisualStyleBackColor = False
		'
		'GrProduccion
		'
		Me.GrProduccion.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.GrProduccion.Controls.Add(Me.BOrigenProceso)
		Me.GrProduccion.Controls.Add(Me.TOrigenProceso)
		Me.GrProduccion.Controls.Add(Me.Label70)
		Me.GrProduccion.Controls.Add(Me.BOrigenTipoTransf)
		Me.GrProduccion.Controls.Add(Me.TOrigenTipoTransf)
		Me.GrProduccion.Controls.Add(Me.Label71)
		Me.GrProduccion.Controls.Add(Me.BLineaOrigen)
		Me.GrProduccion.Controls.Add(Me.TLineaOrigen)
		Me.GrProduccion.Controls.Add(Me.LLineaOrigen)
		Me.GrProduccion.Controls.Add(Me.BCodArticuloPalet)
		Me.GrProduccion.Controls.Add(Me.TCodArticuloPalet)
		Me.GrProduccion.Controls.Add(Me.Label66)
		Me.GrProduccion.Controls.Add(Me.BCodArticuloCaja)
		Me.GrProduccion.Controls.Add(Me.TCodArticuloCaja)
		Me.GrProduccion.Controls.Add(Me.Label65)
		Me.GrProduccion.Controls.Add(Me.TParteOrigen)
		Me.GrProduccion.Controls.Add(Me.Label51)
		Me.GrProduccion.Controls.Add(Me.TLote2Origen)
		Me.GrProduccion.Controls.Add(Me.TFechaProduccionHasta)
		Me.GrProduccion.Controls.Add(Me.Label50)
		Me.GrProduccion.Controls.Add(Me.TFechaProduccionDesde)
		Me.GrProduccion.Controls.Add(Me.TLoteOrigen)
		Me.GrProduccion.Controls.Add(Me.Label33)
		Me.GrProduccion.Controls.Add(Me.Label11)
		Me.GrProduccion.Controls.Add(Me.BSeriePrOrigen)
		Me.GrProduccion.Controls.Add(Me.TSeriePrOrigen)
		Me.GrProduccion.Controls.Add(Me.Label12)
		Me.GrProduccion.Controls.Add(Me.Label49)
		Me.GrProduccion.Controls.Add(Me.BFechaProduccionHasta)
		Me.GrProduccion.Controls.Add(Me.BFechaProduccionDesde)
		Me.GrProduccion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.GrProduccion.ForeColor = System.Drawing.SystemColors.Highlight
		Me.GrProduccion.Location = New System.Drawing.Point(4, 323)
		Me.GrProduccion.Name = "GrProduccion"
		Me.GrProduccion.Size = New System.Drawing.Size(849, 81)
		Me.GrProduccion.TabIndex = 42
		Me.GrProduccion.TabStop = False
		Me.GrProduccion.Tag = "1"
		Me.GrProduccion.Text = "Origen producción (PRODUCTO TERMINADO de transformación)"
		'
		'BOrigenProceso
		'
		Me.BOrigenProceso.BackColor = System.Drawing.SystemColors.Control
		Me.BOrigenProceso.Cursor = System.Windows.Forms.Cursors.Default
		Me.BOrigenProceso.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.BOrigenProceso.ForeColor = System.Drawing.SystemColors.ControlText
		Me.BOrigenProceso.Location = New System.Drawing.Point(307, 36)
		Me.BOrigenProceso.Name = "BOrigenProceso"
		Me.BOrigenProceso.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.BOrigenProceso.Size = New System.Drawing.Size(33, 21)
		Me.BOrigenProceso.TabIndex = 76
		Me.BOrigenProceso.TabStop = False
		Me.BOrigenProceso.Text = "..."
		Me.BOrigenProceso.UseVisualStyleBackColor = False
		'
		'TOrigenProceso
		'
		Me.TOrigenProceso.AcceptsReturn = True
		Me.TOrigenProceso.BackColor = System.Drawing.SystemColors.Window
		Me.TOrigenProceso.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.TOrigenProceso.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TOrigenProceso.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.TOrigenProceso.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TOrigenProceso.Location = New System.Drawing.Point(235, 37)
		Me.TOrigenProceso.MaxLength = 0
		Me.TOrigenProceso.Name = "TOrigenProceso"
		Me.TOrigenProceso.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TOrigenProceso.Size = New System.Drawing.Size(71, 20)
		Me.TOrigenProceso.TabIndex = 74
		'
		'Label70
		'
		Me.Label70.AutoSize = True
		Me.Label70.BackColor = System.Drawing.Color.Transparent
		Me.Label70.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label70.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label70.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label70.Location = New System.Drawing.Point(169, 42)
		Me.Label70.Name = "Label70"
		Me.Label70.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label70.Size = New System.Drawing.Size(46, 13)
		Me.Label70.TabIndex = 75
		Me.Label70.Text = "Proceso"
		'
		'BOrigenTipoTransf
		'
		Me.BOrigenTipoTransf.BackColor = System.Drawing.SystemColors.Control
		Me.BOrigenTipoTransf.Cursor = System.Windows.Forms.Cursors.Default
		Me.BOrigenTipoTransf.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.BOrigenTipoTransf.ForeColor = System.Drawing.SystemColors.ControlText
		Me.BOrigenTipoTransf.Location = New System.Drawing.Point(307, 15)
		Me.BOrigenTipoTransf.Name = "BOrigenTipoTransf"
		Me.BOrigenTipoTransf.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.BOrigenTipoTransf.Size = New System.Drawing.Size(33, 21)
		Me.BOrigenTipoTransf.TabIndex = 73
		Me.BOrigenTipoTransf.TabStop = False
		Me.BOrigenTipoTransf.Text = "..."
		Me.BOrigenTipoTransf.UseVisualStyleBackColor = False
		'
		'TOrigenTipoTransf
		'
		Me.TOrigenTipoTransf.AcceptsReturn = True
		Me.TOrigenTipoTransf.BackColor = System.Drawing.SystemColors.Window
		Me.TOrigenTipoTransf.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.TOrigenTipoTransf.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TOrigenTipoTransf.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.TOrigenTipoTransf.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TOrigenTipoTransf.Location = New System.Drawing.Point(235, 16)
		Me.TOrigenTipoTransf.MaxLength = 0
		Me.TOrigenTipoTransf.Name = "TOrigenTipoTransf"
		Me.TOrigenTipoTransf.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TOrigenTipoTransf.Size = New System.Drawing.Size(71, 20)
		Me.TOrigenTipoTransf.TabIndex = 71
		'
		'Label71
		'
		Me.Label71.AutoSize = True
		Me.Label71.BackColor = System.Drawing.Color.Transparent
		Me.Label71.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label71.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label71.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label71.Location = New System.Drawing.Point(169, 21)
		Me.Label71.Name = "Label71"
		Me.Label71.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label71.Size = New System.Drawing.Size(60, 13)
		Me.Label71.TabIndex = 72
		Me.Label71.Text = "Tipo transf."
		'
		'BLineaOrigen
		'
		Me.BLineaOrigen.BackColor = System.Drawing.SystemColors.Control
		Me.BLineaOrigen.Cursor = System.Windows.Forms.Cursors.Default
		Me.BLineaOrigen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.BLineaOrigen.ForeColor = System.Drawing.SystemColors.ControlText
		Me.BLineaOrigen.Location = New System.Drawing.Point(808, 14)
		Me.BLineaOrigen.Name = "BLineaOrigen"
		Me.BLineaOrigen.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.BLineaOrigen.Size = New System.Drawing.Size(33, 21)
		Me.BLineaOrigen.TabIndex = 61
		Me.BLineaOrigen.TabStop = False
		Me.BLineaOrigen.Text = "..."
		Me.BLineaOrigen.UseVisualStyleBackColor = False
		'
		'TLineaOrigen
		'
		Me.TLineaOrigen.AcceptsReturn = True
		Me.TLineaOrigen.BackColor = System.Drawing.SystemColors.Window
		Me.TLineaOrigen.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.TLineaOrigen.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TLineaOrigen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.TLineaOrigen.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TLineaOrigen.Location = New System.Drawing.Point(740, 14)
		Me.TLineaOrigen.MaxLength = 0
		Me.TLineaOrigen.Name = "TLineaOrigen"
		Me.TLineaOrigen.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TLineaOrigen.Size = New System.Drawing.Size(66, 20)
		Me.TLineaOrigen.TabIndex = 59
		'
		'LLineaOrigen
		'
		Me.LLineaOrigen.AutoSize = True
		Me.LLineaOrigen.BackColor = System.Drawing.Color.Transparent
		Me.LLineaOrigen.Cursor = System.Windows.Forms.Cursors.Default
		Me.LLineaOrigen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LLineaOrigen.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LLineaOrigen.Location = New System.Drawing.Point(707, 17)
		Me.LLineaOrigen.Name = "LLineaOrigen"
		Me.LLineaOrigen.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LLineaOrigen.Size = New System.Drawing.Size(35, 13)
		Me.LLineaOrigen.TabIndex = 60
		Me.LLineaOrigen.Text = "Línea"
		'
		'BCodArticuloPalet
		'
		Me.BCodArticuloPalet.BackColor = System.Drawing.SystemColors.Control
		Me.BCodArticuloPalet.Cursor = System.Windows.Forms.Cursors.Default
		Me.BCodArticuloPalet.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.BCodArticuloPalet.ForeColor = System.Drawing.SystemColors.ControlText
		Me.BCodArticuloPalet.Location = New System.Drawing.Point(661, 56)
		Me.BCodArticuloPalet.Name = "BCodArticuloPalet"
		Me.BCodArticuloPalet.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.BCodArticuloPalet.Size = New System.Drawing.Size(33, 21)
		Me.BCodArticuloPalet.TabIndex = 58
		Me.BCodArticuloPalet.TabStop = False
		Me.BCodArticuloPalet.Text = "..."
		Me.BCodArticuloPalet.UseVisualStyleBackColor = False
		'
		'TCodArticuloPalet
		'
		Me.TCodArticuloPalet.AcceptsReturn = True
		Me.TCodArticuloPalet.BackColor = System.Drawing.SystemColors.Window
		Me.TCodArticuloPalet.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.TCodArticuloPalet.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TCodArticuloPalet.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.TCodArticuloPalet.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TCodArticuloPalet.Location = New System.Drawing.Point(589, 57)
		Me.TCodArticuloPalet.MaxLength = 0
		Me.TCodArticuloPalet.Name = "TCodArticuloPalet"
		Me.TCodArticuloPalet.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TCodArticuloPalet.Size = New System.Drawing.Size(71, 20)
		Me.TCodArticuloPalet.TabIndex = 56
		'
		'Label66
		'
		Me.Label66.AutoSize = True
		Me.Label66.BackColor = System.Drawing.Color.Transparent
		Me.Label66.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label66.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label66.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label66.Location = New System.Drawing.Point(516, 60)
		Me.Label66.Name = "Label66"
		Me.Label66.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label66.Size = New System.Drawing.Size(70, 13)
		Me.Label66.TabIndex = 57
		Me.Label66.Text = "Artículo palet"
		'
		'BCodArticuloCaja
		'
		Me.BCodArticuloCaja.BackColor = System.Drawing.SystemColors.Control
		Me.BCodArticuloCaja.Cursor = System.Windows.Forms.Cursors.Default
		Me.BCodArticuloCaja.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.BCodArticuloCaja.ForeColor = System.Drawing.SystemColors.ControlText
		Me.BCodArticuloCaja.Location = New System.Drawing.Point(661, 35)
		Me.BCodArticuloCaja.Name = "BCodArticuloCaja"
		Me.BCodArticuloCaja.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.BCodArticuloCaja.Size = New System.Drawing.Size(33, 21)
		Me.BCodArticuloCaja.TabIndex = 55
		Me.BCodArticuloCaja.TabStop = False
		Me.BCodArticuloCaja.Text = "..."
		Me.BCodArticuloCaja.UseVisualStyleBackColor = False
		'
		'TCodArticuloCaja
		'
		Me.TCodArticuloCaja.AcceptsReturn = True
		Me.TCodArticuloCaja.BackColor = System.Drawing.SystemColors.Window
		Me.TCodArticuloCaja.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.TCodArticuloCaja.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TCodArticuloCaja.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.TCodArticuloCaja.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TCodArticuloCaja.Location = New System.Drawing.Point(589, 36)
		Me.TCodArticuloCaja.MaxLength = 0
		Me.TCodArticuloCaja.Name = "TCodArticuloCaja"
		Me.TCodArticuloCaja.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TCodArticuloCaja.Size = New System.Drawing.Size(71, 20)
		Me.TCodArticuloCaja.TabIndex = 53
		'
		'Label65
		'
		Me.Label65.AutoSize = True
		Me.Label65.BackColor = System.Drawing.Color.Transparent
		Me.Label65.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label65.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label65.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label65.Location = New System.Drawing.Point(516, 39)
		Me.Label65.Name = "Label65"
		Me.Label65.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label65.Size = New System.Drawing.Size(67, 13)
		Me.Label65.TabIndex = 54
		Me.Label65.Text = "Artículo caja"
		'
		'TParteOrigen
		'
		Me.TParteOrigen.AcceptsReturn = True
		Me.TParteOrigen.BackColor = System.Drawing.SystemColors.Window
		Me.TParteOrigen.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.TParteOrigen.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TParteOrigen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.TParteOrigen.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TParteOrigen.Location = New System.Drawing.Point(589, 15)
		Me.TParteOrigen.MaxLength = 0
		Me.TParteOrigen.Name = "TParteOrigen"
		Me.TParteOrigen.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TParteOrigen.Size = New System.Drawing.Size(105, 20)
		Me.TParteOrigen.TabIndex = 51
		'
		'Label51
		'
		Me.Label51.AutoSize = True
		Me.Label51.BackColor = System.Drawing.Color.Transparent
		Me.Label51.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label51.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label51.Location = New System.Drawing.Point(516, 20)
		Me.Label51.Name = "Label51"
		Me.Label51.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label51.Size = New System.Drawing.Size(64, 13)
		Me.Label51.TabIndex = 52
		Me.Label51.Text = "Parte origen"
		'
		'TLote2Origen
		'
		Me.TLote2Origen.AcceptsReturn = True
		Me.TLote2Origen.BackColor = System.Drawing.SystemColors.Window
		Me.TLote2Origen.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.TLote2Origen.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TLote2Origen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.TLote2Origen.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TLote2Origen.Location = New System.Drawing.Point(397, 36)
		Me.TLote2Origen.MaxLength = 0
		Me.TLote2Origen.Name = "TLote2Origen"
		Me.TLote2Origen.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TLote2Origen.Size = New System.Drawing.Size(105, 20)
		Me.TLote2Origen.TabIndex = 49
		'
		'TFechaProduccionHasta
		'
		Me.TFechaProduccionHasta.AcceptsReturn = True
		Me.TFechaProduccionHasta.BackColor = System.Drawing.SystemColors.Window
		Me.TFechaProduccionHasta.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.TFechaProduccionHasta.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TFechaProduccionHasta.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.TFechaProduccionHasta.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TFechaProduccionHasta.Location = New System.Drawing.Point(49, 41)
		Me.TFechaProduccionHasta.MaxLength = 0
		Me.TFechaProduccionHasta.Name = "TFechaProduccionHasta"
		Me.TFechaProduccionHasta.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TFechaProduccionHasta.Size = New System.Drawing.Size(71, 20)
		Me.TFechaProduccionHasta.TabIndex = 31
		'
		'Label50
		'
		Me.Label50.AutoSize = True
		Me.Label50.BackColor = System.Drawing.Color.Transparent
		Me.Label50.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label50.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label50.Location = New System.Drawing.Point(354, 37)
		Me.Label50.Name = "Label50"
		Me.Label50.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label50.Size = New System.Drawing.Size(34, 13)
		Me.Label50.TabIndex = 50
		Me.Label50.Text = "Lote2"
		'
		'TFechaProduccionDesde
		'
		Me.TFechaProduccionDesde.AcceptsReturn = True
		Me.TFechaProduccionDesde.BackColor = System.Drawing.SystemColors.Window
		Me.TFechaProduccionDesde.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.TFechaProduccionDesde.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TFechaProduccionDesde.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.TFechaProduccionDesde.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TFechaProduccionDesde.Location = New System.Drawing.Point(49, 20)
		Me.TFechaProduccionDesde.MaxLength = 0
		Me.TFechaProduccionDesde.Name = "TFechaProduccionDesde"
		Me.TFechaProduccionDesde.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TFechaProduccionDesde.Size = New System.Drawing.Size(71, 20)
		Me.TFechaProduccionDesde.TabIndex = 33
		'
		'TLoteOrigen
		'
		Me.TLoteOrigen.AcceptsReturn = True
		Me.TLoteOrigen.BackColor = System.Drawing.SystemColors.Window
		Me.TLoteOrigen.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.TLoteOrigen.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TLoteOrigen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.TLoteOrigen.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TLoteOrigen.Location = New System.Drawing.Point(397, 15)
		Me.TLoteOrigen.MaxLength = 0
		Me.TLoteOrigen.Name = "TLoteOrigen"
		Me.TLoteOrigen.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TLoteOrigen.Size = New System.Drawing.Size(105, 20)
		Me.TLoteOrigen.TabIndex = 21
		'
		'Label33
		'
		Me.Label33.AutoSize = True
		Me.Label33.BackColor = System.Drawing.Color.Transparent
		Me.Label33.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label33.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label33.Location = New System.Drawing.Point(355, 16)
		Me.Label33.Name = "Label33"
		Me.Label33.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label33.Size = New System.Drawing.Size(43, 13)
		Me.Label33.TabIndex = 25
		Me.Label33.Text = "Lote or."
		'
		'Label11
		'
		Me.Label11.AutoSize = True
		Me.Label11.BackColor = System.Drawing.Color.Transparent
		Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label11.Location = New System.Drawing.Point(4, 24)
		Me.Label11.Name = "Label11"
		Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label11.Size = New System.Drawing.Size(38, 13)
		Me.Label11.TabIndex = 35
		Me.Label11.Text = "Desde"
		'
		'BSeriePrOrigen
		'
		Me.BSeriePrOrigen.BackColor = System.Drawing.SystemColors.Control
		Me.BSeriePrOrigen.Cursor = System.Windows.Forms.Cursors.Default
		Me.BSeriePrOrigen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.BSeriePrOrigen.ForeColor = System.Drawing.SystemColors.ControlText
		Me.BSeriePrOrigen.Location = New System.Drawing.Point(469, 56)
		Me.BSeriePrOrigen.Name = "BSeriePrOrigen"
		Me.BSeriePrOrigen.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.BSeriePrOrigen.Size = New System.Drawing.Size(33, 21)
		Me.BSeriePrOrigen.TabIndex = 48
		Me.BSeriePrOrigen.TabStop = False
		Me.BSeriePrOrigen.Text = "..."
		Me.BSeriePrOrigen.UseVisualStyleBackColor = False
		'
		'TSeriePrOrigen
		'
		Me.TSeriePrOrigen.AcceptsReturn = True
		Me.TSeriePrOrigen.BackColor = System.Drawing.SystemColors.Window
		Me.TSeriePrOrigen.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.TSeriePrOrigen.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TSeriePrOrigen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.TSeriePrOrigen.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TSeriePrOrigen.Location = New System.Drawing.Point(397, 57)
		Me.TSeriePrOrigen.MaxLength = 0
		Me.TSeriePrOrigen.Name = "TSeriePrOrigen"
		Me.TSeriePrOrigen.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TSeriePrOrigen.Size = New System.Drawing.Size(71, 20)
		Me.TSeriePrOrigen.TabIndex = 46
		'
		'Label12
		'
		Me.Label12.AutoSize = True
		Me.Label12.BackColor = System.Drawing.Color.Transparent
		Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label12.Location = New System.Drawing.Point(4, 44)
		Me.Label12.Name = "Label12"
		Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label12.Size = New System.Drawing.Size(35, 13)
		Me.Label12.TabIndex = 34
		Me.Label12.Text = "Hasta"
		'
		'Label49
		'
		Me.Label49.AutoSize = True
		Me.Label49.BackColor = System.Drawing.Color.Transparent
		Me.Label49.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label49.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label49.Location = New System.Drawing.Point(355, 59)
		Me.Label49.Name = "Label49"
		Me.Label49.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label49.Size = New System.Drawing.Size(31, 13)
		Me.Label49.TabIndex = 47
		Me.Label49.Text = "Serie"
		'
		'BFechaProduccionHasta
		'
		Me.BFechaProduccionHasta.BackColor = System.Drawing.SystemColors.Control
		Me.BFechaProduccionHasta.Cursor = System.Windows.Forms.Cursors.Default
		Me.BFechaProduccionHasta.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.BFechaProduccionHasta.ForeColor = System.Drawing.SystemColors.ControlText
		Me.BFechaProduccionHasta.Location = New System.Drawing.Point(120, 40)
		Me.BFechaProduccionHasta.Name = "BFechaProduccionHasta"
		Me.BFechaProduccionHasta.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.BFechaProduccionHasta.Size = New System.Drawing.Size(33, 21)
		Me.BFechaProduccionHasta.TabIndex = 30
		Me.BFechaProduccionHasta.TabStop = False
		Me.BFechaProduccionHasta.Text = "..."
		Me.BFechaProduccionHasta.UseVisualStyleBackColor = False
		'
		'BFechaProduccionDesde
		'
		Me.BFechaProduccionDesde.BackColor = System.Drawing.SystemColors.Control
		Me.BFechaProduccionDesde.Cursor = System.Windows.Forms.Cursors.Default
		Me.BFechaProduccionDesde.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.BFechaProduccionDesde.ForeColor = System.Drawing.SystemColors.ControlText
		Me.BFechaProduccionDesde.Location = New System.Drawing.Point(120, 20)
		Me.BFechaProduccionDesde.Name = "BFechaProduccionDesde"
		Me.BFechaProduccionDesde.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.BFechaProduccionDesde.Size = New System.Drawing.Size(33, 21)
		Me.BFechaProduccionDesde.TabIndex = 32
		Me.BFechaProduccionDesde.TabStop = False
		Me.BFechaProduccionDesde.Text = "..."
		Me.BFechaProduccionDesde.UseVisualStyleBackColor = False
		'
		'GrVentas
		'
		Me.GrVentas.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.GrVentas.Controls.Add(Me.GrFechasCierre)
		Me.GrVentas.Controls.Add(Me.GroupBox10)
		Me.GrVentas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.GrVentas.ForeColor = System.Drawing.SystemColors.Highlight
		Me.GrVentas.Location = New System.Drawing.Point(4, 406)
		Me.GrVentas.Name = "GrVentas"
		Me.GrVentas.Size = New System.Drawing.Size(412, 109)
		Me.GrVentas.TabIndex = 41
		Me.GrVentas.TabStop = False
		Me.GrVentas.Text = "Destino venta"
		Me.GrVentas.Visible = False
		'
		'GrFechasCierre
		'
		Me.GrFechasCierre.BackColor = System.Drawing.Color.Transparent
		Me.GrFechasCierre.Controls.Add(Me.TFechaVentaHasta)
		Me.GrFechasCierre.Controls.Add(Me.TFechaVentaDesde)
		Me.GrFechasCierre.Controls.Add(Me.Label5)
		Me.GrFechasCierre.Controls.Add(Me.Label6)
		Me.GrFechasCierre.Controls.Add(Me.BFechaVentaHasta)
		Me.GrFechasCierre.Controls.Add(Me.BFechaVentaDesde)
		Me.GrFechasCierre.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.GrFechasCierre.ForeColor = System.Drawing.SystemColors.Highlight
		Me.GrFechasCierre.Location = New System.Drawing.Point(6, 15)
		Me.GrFechasCierre.Name = "GrFechasCierre"
		Me.GrFechasCierre.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.GrFechasCierre.Size = New System.Drawing.Size(147, 80)
		Me.GrFechasCierre.TabIndex = 35
		Me.GrFechasCierre.TabStop = False
		Me.GrFechasCierre.Text = "Fechas venta"
		'
		'TFechaVentaHasta
		'
		Me.TFechaVentaHasta.AcceptsReturn = True
		Me.TFechaVentaHasta.BackColor = System.Drawing.SystemColors.Window
		Me.TFechaVentaHasta.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.TFechaVentaHasta.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TFechaVentaHasta.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TFechaVentaHasta.Location = New System.Drawing.Point(40, 41)
		Me.TFechaVentaHasta.MaxLength = 0
		Me.TFechaVentaHasta.Name = "TFechaVentaHasta"
		Me.TFechaVentaHasta.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TFechaVentaHasta.Size = New System.Drawing.Size(68, 20)
		Me.TFechaVentaHasta.TabIndex = 31
		'
		'TFechaVentaDesde
		'
		Me.TFechaVentaDesde.AcceptsReturn = True
		Me.TFechaVentaDesde.BackColor = System.Drawing.SystemColors.Window
		Me.TFechaVentaDesde.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.TFechaVentaDesde.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TFechaVentaDesde.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TFechaVentaDesde.Location = New System.Drawing.Point(40, 20)
		Me.TFechaVentaDesde.MaxLength = 0
		Me.TFechaVentaDesde.Name = "TFechaVentaDesde"
		Me.TFechaVentaDesde.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TFechaVentaDesde.Size = New System.Drawing.Size(68, 20)
		Me.TFechaVentaDesde.TabIndex = 33
		'
		'Label5
		'
		Me.Label5.AutoSize = True
		Me.Label5.BackColor = System.Drawing.Color.Transparent
		Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label5.Location = New System.Drawing.Point(4, 24)
		Me.Label5.Name = "Label5"
		Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label5.Size = New System.Drawing.Size(38, 13)
		Me.Label5.TabIndex = 35
		Me.Label5.Text = "Desde"
		'
		'Label6
		'
		Me.Label6.AutoSize = True
		Me.Label6.BackColor = System.Drawing.Color.Transparent
		Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label6.Location = New System.Drawing.Point(4, 45)
		Me.Label6.Name = "Label6"
		Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label6.Size = New System.Drawing.Size(35, 13)
		Me.Label6.TabIndex = 34
		Me.Label6.Text = "Hasta"
		'
		'BFechaVentaHasta
		'
		Me.BFechaVentaHasta.BackColor = System.Drawing.SystemColors.Control
		Me.BFechaVentaHasta.Cursor = System.Windows.Forms.Cursors.Default
		Me.BFechaVentaHasta.ForeColor = System.Drawing.SystemColors.ControlText
		Me.BFechaVentaHasta.Location = New System.Drawing.Point(108, 41)
		Me.BFechaVentaHasta.Name = "BFechaVentaHasta"
		Me.BFechaVentaHasta.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.BFechaVentaHasta.Size = New System.Drawing.Size(33, 21)

	End Sub
End Class
End Namespace
