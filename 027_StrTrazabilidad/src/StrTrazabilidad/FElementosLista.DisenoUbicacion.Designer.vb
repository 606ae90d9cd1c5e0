Namespace StrTrazabilidad
Partial Class FElementosLista
	Inherits System.Windows.Forms.Form

	'NOTA: es necesario el siguiente procedimiento para el Diseñador de Windows Forms
	'Se puede modificar usando el Diseñador de Windows Forms.  
	'No lo modifique con el editor de código.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponentPart5()
		Me.TArticulo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TArticulo.Size = New System.Drawing.Size(91, 20)
		Me.TArticulo.TabIndex = 22
		Me.Label1.AutoSize = True
		Me.Label1.BackColor = System.Drawing.Color.Transparent
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(3, 58)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(39, 13)
		Me.Label1.TabIndex = 25
		Me.Label1.Text = "Familia"
		Me.TTipoArticulo.AcceptsReturn = True
		Me.TTipoArticulo.BackColor = System.Drawing.SystemColors.Window
		Me.TTipoArticulo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.TTipoArticulo.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TTipoArticulo.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TTipoArticulo.Location = New System.Drawing.Point(52, 75)
		Me.TTipoArticulo.MaxLength = 0
		Me.TTipoArticulo.Name = "TTipoArticulo"
		Me.TTipoArticulo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TTipoArticulo.Size = New System.Drawing.Size(91, 20)
		Me.TTipoArticulo.TabIndex = 28
		Me.Label13.AutoSize = True
		Me.Label13.BackColor = System.Drawing.Color.Transparent
		Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label13.Location = New System.Drawing.Point(3, 79)
		Me.Label13.Name = "Label13"
		Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label13.Size = New System.Drawing.Size(28, 13)
		Me.Label13.TabIndex = 29
		Me.Label13.Text = "Tipo"
		Me.Label2.AutoSize = True
		Me.Label2.BackColor = System.Drawing.Color.Transparent
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(4, 37)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(44, 13)
		Me.Label2.TabIndex = 24
		Me.Label2.Text = "Artículo"
		Me.BTipoArticulo.BackColor = System.Drawing.SystemColors.Control
		Me.BTipoArticulo.Cursor = System.Windows.Forms.Cursors.Default
		Me.BTipoArticulo.ForeColor = System.Drawing.SystemColors.ControlText
		Me.BTipoArticulo.Location = New System.Drawing.Point(144, 75)
		Me.BTipoArticulo.Name = "BTipoArticulo"
		Me.BTipoArticulo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.BTipoArticulo.Size = New System.Drawing.Size(33, 21)
		Me.BTipoArticulo.TabIndex = 27
		Me.BTipoArticulo.TabStop = False
		Me.BTipoArticulo.Text = "..."
		Me.BTipoArticulo.UseVisualStyleBackColor = False
		Me.BFamilia.BackColor = System.Drawing.SystemColors.Control
		Me.BFamilia.Cursor = System.Windows.Forms.Cursors.Default
		Me.BFamilia.ForeColor = System.Drawing.SystemColors.ControlText
		Me.BFamilia.Location = New System.Drawing.Point(144, 54)
		Me.BFamilia.Name = "BFamilia"
		Me.BFamilia.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.BFamilia.Size = New System.Drawing.Size(33, 21)
		Me.BFamilia.TabIndex = 20
		Me.BFamilia.TabStop = False
		Me.BFamilia.Text = "..."
		Me.BFamilia.UseVisualStyleBackColor = False
		Me.GroupBox6.BackColor = System.Drawing.Color.Transparent
		Me.GroupBox6.Controls.Add(Me.TCodPedidoDepo)
		Me.GroupBox6.Controls.Add(Me.Label67)
		Me.GroupBox6.Controls.Add(Me.TFechaUbicaHasta)
		Me.GroupBox6.Controls.Add(Me.TFechaUbicaDesde)
		Me.GroupBox6.Controls.Add(Me.Label61)
		Me.GroupBox6.Controls.Add(Me.Label62)
		Me.GroupBox6.Controls.Add(Me.BFechaUbicaHasta)
		Me.GroupBox6.Controls.Add(Me.BFechaUbicaDesde)
		Me.GroupBox6.Controls.Add(Me.TUbicacion)
		Me.GroupBox6.Controls.Add(Me.Label21)
		Me.GroupBox6.Controls.Add(Me.BUbicacion)
		Me.GroupBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.GroupBox6.ForeColor = System.Drawing.SystemColors.Highlight
		Me.GroupBox6.Location = New System.Drawing.Point(799, 11)
		Me.GroupBox6.Name = "GroupBox6"
		Me.GroupBox6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.GroupBox6.Size = New System.Drawing.Size(186, 104)
		Me.GroupBox6.TabIndex = 36
		Me.GroupBox6.TabStop = False
		Me.GroupBox6.Text = "Ubicación"
		Me.TCodPedidoDepo.AcceptsReturn = True
		Me.TCodPedidoDepo.BackColor = System.Drawing.SystemColors.Window
		Me.TCodPedidoDepo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.TCodPedidoDepo.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TCodPedidoDepo.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TCodPedidoDepo.Location = New System.Drawing.Point(69, 78)
		Me.TCodPedidoDepo.MaxLength = 0
		Me.TCodPedidoDepo.Name = "TCodPedidoDepo"
		Me.TCodPedidoDepo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TCodPedidoDepo.Size = New System.Drawing.Size(112, 20)
		Me.TCodPedidoDepo.TabIndex = 42
		Me.Label67.AutoSize = True
		Me.Label67.BackColor = System.Drawing.Color.Transparent
		Me.Label67.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label67.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label67.Location = New System.Drawing.Point(2, 82)
		Me.Label67.Name = "Label67"
		Me.Label67.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label67.Size = New System.Drawing.Size(69, 13)
		Me.Label67.TabIndex = 43
		Me.Label67.Text = "Ped.deposito"
		Me.TFechaUbicaHasta.AcceptsReturn = True
		Me.TFechaUbicaHasta.BackColor = System.Drawing.SystemColors.Window
		Me.TFechaUbicaHasta.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.TFechaUbicaHasta.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TFechaUbicaHasta.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.TFechaUbicaHasta.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TFechaUbicaHasta.Location = New System.Drawing.Point(69, 56)
		Me.TFechaUbicaHasta.MaxLength = 0
		Me.TFechaUbicaHasta.Name = "TFechaUbicaHasta"
		Me.TFechaUbicaHasta.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TFechaUbicaHasta.Size = New System.Drawing.Size(65, 20)
		Me.TFechaUbicaHasta.TabIndex = 37
		Me.TFechaUbicaDesde.AcceptsReturn = True
		Me.TFechaUbicaDesde.BackColor = System.Drawing.SystemColors.Window
		Me.TFechaUbicaDesde.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.TFechaUbicaDesde.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TFechaUbicaDesde.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.TFechaUbicaDesde.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TFechaUbicaDesde.Location = New System.Drawing.Point(69, 35)
		Me.TFechaUbicaDesde.MaxLength = 0
		Me.TFechaUbicaDesde.Name = "TFechaUbicaDesde"
		Me.TFechaUbicaDesde.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TFechaUbicaDesde.Size = New System.Drawing.Size(65, 20)
		Me.TFechaUbicaDesde.TabIndex = 39
		Me.Label61.AutoSize = True
		Me.Label61.BackColor = System.Drawing.Color.Transparent
		Me.Label61.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label61.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label61.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label61.Location = New System.Drawing.Point(5, 39)
		Me.Label61.Name = "Label61"
		Me.Label61.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label61.Size = New System.Drawing.Size(38, 13)
		Me.Label61.TabIndex = 41
		Me.Label61.Text = "Desde"
		Me.Label62.AutoSize = True
		Me.Label62.BackColor = System.Drawing.Color.Transparent
		Me.Label62.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label62.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label62.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label62.Location = New System.Drawing.Point(6, 60)
		Me.Label62.Name = "Label62"
		Me.Label62.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label62.Size = New System.Drawing.Size(35, 13)
		Me.Label62.TabIndex = 40
		Me.Label62.Text = "Hasta"
		Me.BFechaUbicaHasta.BackColor = System.Drawing.SystemColors.Control
		Me.BFechaUbicaHasta.Cursor = System.Windows.Forms.Cursors.Default
		Me.BFechaUbicaHasta.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.BFechaUbicaHasta.ForeColor = System.Drawing.SystemColors.ControlText
		Me.BFechaUbicaHasta.Location = New System.Drawing.Point(134, 56)
		Me.BFechaUbicaHasta.Name = "BFechaUbicaHasta"
		Me.BFechaUbicaHasta.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.BFechaUbicaHasta.Size = New System.Drawing.Size(33, 21)
		Me.BFechaUbicaHasta.TabIndex = 36
		Me.BFechaUbicaHasta.TabStop = False
		Me.BFechaUbicaHasta.Text = "..."
		Me.BFechaUbicaHasta.UseVisualStyleBackColor = False
		Me.BFechaUbicaDesde.BackColor = System.Drawing.SystemColors.Control
		Me.BFechaUbicaDesde.Cursor = System.Windows.Forms.Cursors.Default
		Me.BFechaUbicaDesde.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.BFechaUbicaDesde.ForeColor = System.Drawing.SystemColors.ControlText
		Me.BFechaUbicaDesde.Location = New System.Drawing.Point(134, 35)
		Me.BFechaUbicaDesde.Name = "BFechaUbicaDesde"
		Me.BFechaUbicaDesde.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.BFechaUbicaDesde.Size = New System.Drawing.Size(33, 21)
		Me.BFechaUbicaDesde.TabIndex = 38
		Me.BFechaUbicaDesde.TabStop = False
		Me.BFechaUbicaDesde.Text = "..."
		Me.BFechaUbicaDesde.UseVisualStyleBackColor = False
		Me.TUbicacion.AcceptsReturn = True
		Me.TUbicacion.BackColor = System.Drawing.SystemColors.Window
		Me.TUbicacion.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.TUbicacion.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TUbicacion.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TUbicacion.Location = New System.Drawing.Point(69, 13)
		Me.TUbicacion.MaxLength = 0
		Me.TUbicacion.Name = "TUbicacion"
		Me.TUbicacion.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TUbicacion.Size = New System.Drawing.Size(65, 20)
		Me.TUbicacion.TabIndex = 31
		Me.Label21.AutoSize = True
		Me.Label21.BackColor = System.Drawing.Color.Transparent
		Me.Label21.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label21.Location = New System.Drawing.Point(2, 17)
		Me.Label21.Name = "Label21"
		Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label21.Size = New System.Drawing.Size(55, 13)
		Me.Label21.TabIndex = 32
		Me.Label21.Text = "Ubicación"
		Me.BUbicacion.BackColor = System.Drawing.SystemColors.Control
		Me.BUbicacion.Cursor = System.Windows.Forms.Cursors.Default
		Me.BUbicacion.ForeColor = System.Drawing.SystemColors.ControlText
		Me.BUbicacion.Location = New System.Drawing.Point(134, 13)
		Me.BUbicacion.Name = "BUbicacion"
		Me.BUbicacion.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.BUbicacion.Size = New System.Drawing.Size(33, 21)
		Me.BUbicacion.TabIndex = 30
		Me.BUbicacion.TabStop = False
		Me.BUbicacion.Text = "..."
		Me.BUbicacion.UseVisualStyleBackColor = False
		Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
		Me.GroupBox2.Controls.Add(Me.CoSituacion)
		Me.GroupBox2.Controls.Add(Me.Label59)
		Me.GroupBox2.Controls.Add(Me.CoDestinoDetalle)
		Me.GroupBox2.Controls.Add(Me.CoOrigenDetalle)
		Me.GroupBox2.Controls.Add(Me.CoDestino)
		Me.GroupBox2.Controls.Add(Me.Label29)
		Me.GroupBox2.Controls.Add(Me.Label27)
		Me.GroupBox2.Controls.Add(Me.TCodCorto)
		Me.GroupBox2.Controls.Add(Me.Label28)
		Me.GroupBox2.Controls.Add(Me.CoOrigen)
		Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.GroupBox2.ForeColor = System.Drawing.SystemColors.Highlight
		Me.GroupBox2.Location = New System.Drawing.Point(294, 11)
		Me.GroupBox2.Name = "GroupBox2"
		Me.GroupBox2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.GroupBox2.Size = New System.Drawing.Size(332, 80)
		Me.GroupBox2.TabIndex = 37
		Me.GroupBox2.TabStop = False
		Me.CoSituacion.BackColor = System.Drawing.SystemColors.Window
		Me.CoSituacion.Cursor = System.Windows.Forms.Cursors.Default
		Me.CoSituacion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.CoSituacion.ForeColor = System.Drawing.SystemColors.WindowText
		Me.CoSituacion.Location = New System.Drawing.Point(248, 8)
		Me.CoSituacion.Name = "CoSituacion"
		Me.CoSituacion.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CoSituacion.Size = New System.Drawing.Size(78, 21)
		Me.CoSituacion.TabIndex = 67
		Me.Label59.AutoSize = True
		Me.Label59.BackColor = System.Drawing.Color.Transparent
		Me.Label59.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label59.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label59.Location = New System.Drawing.Point(198, 12)
		Me.Label59.Name = "Label59"
		Me.Label59.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label59.Size = New System.Drawing.Size(51, 13)
		Me.Label59.TabIndex = 68
		Me.Label59.Text = "Situación"
		Me.CoDestinoDetalle.Location = New System.Drawing.Point(200, 54)
		Me.CoDestinoDetalle.Name = "CoDestinoDetalle"
		Me.CoDestinoDetalle.Size = New System.Drawing.Size(126, 21)
		Me.CoDestinoDetalle.TabIndex = 43
		Me.CoOrigenDetalle.Location = New System.Drawing.Point(200, 32)
		Me.CoOrigenDetalle.Name = "CoOrigenDetalle"
		Me.CoOrigenDetalle.Size = New System.Drawing.Size(126, 21)
		Me.CoOrigenDetalle.TabIndex = 42
		Me.CoDestino.Location = New System.Drawing.Point(76, 54)
		Me.CoDestino.Name = "CoDestino"
		Me.CoDestino.Size = New System.Drawing.Size(121, 21)
		Me.CoDestino.TabIndex = 41
		Me.Label29.AutoSize = True
		Me.Label29.BackColor = System.Drawing.Color.Transparent
		Me.Label29.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label29.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label29.Location = New System.Drawing.Point(4, 58)
		Me.Label29.Name = "Label29"
		Me.Label29.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label29.Size = New System.Drawing.Size(43, 13)
		Me.Label29.TabIndex = 40
		Me.Label29.Text = "Destino"
		Me.Label27.AutoSize = True
		Me.Label27.BackColor = System.Drawing.Color.Transparent
		Me.Label27.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label27.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label27.Location = New System.Drawing.Point(4, 36)
		Me.Label27.Name = "Label27"
		Me.Label27.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label27.Size = New System.Drawing.Size(38, 13)
		Me.Label27.TabIndex = 39
		Me.Label27.Text = "Origen"
		Me.TCodCorto.AcceptsReturn = True
		Me.TCodCorto.BackColor = System.Drawing.SystemColors.Window
		Me.TCodCorto.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.TCodCorto.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TCodCorto.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TCodCorto.Location = New System.Drawing.Point(76, 10)
		Me.TCodCorto.MaxLength = 0
		Me.TCodCorto.Name = "TCodCorto"
		Me.TCodCorto.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TCodCorto.Size = New System.Drawing.Size(121, 20)
		Me.TCodCorto.TabIndex = 28
		Me.Label28.AutoSize = True
		Me.Label28.BackColor = System.Drawing.Color.Transparent
		Me.Label28.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label28.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label28.Location = New System.Drawing.Point(4, 12)
		Me.Label28.Name = "Label28"
		Me.Label28.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label28.Size = New System.Drawing.Size(54, 13)
		Me.Label28.TabIndex = 29
		Me.Label28.Text = "Cod.Corto"
		Me.CoOrigen.Location = New System.Drawing.Point(76, 32)
		Me.CoOrigen.Name = "CoOrigen"
		Me.CoOrigen.Size = New System.Drawing.Size(121, 21)
		Me.CoOrigen.TabIndex = 38
		Me.GrEstado.BackColor = System.Drawing.Color.Transparent
		Me.GrEstado.Controls.Add(Me.ChDeposito)
		Me.GrEstado.Controls.Add(Me.RaUbicaTodos)
		Me.GrEstado.Controls.Add(Me.RaUbicaVendido)
		Me.GrEstado.Controls.Add(Me.RaUbicaAlmacen)
		Me.GrEstado.Controls.Add(Me.RaUbicaProducido)
		Me.GrEstado.Controls.Add(Me.RaUbicaTransf)
		Me.GrEstado.Controls.Add(Me.RaUbicaRecepcion)
		Me.GrEstado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.GrEstado.ForeColor = System.Drawing.SystemColors.Highlight
		Me.GrEstado.Location = New System.Drawing.Point(192, 11)
		Me.GrEstado.Name = "GrEstado"
		Me.GrEstado.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.GrEstado.Size = New System.Drawing.Size(100, 102)
		Me.GrEstado.TabIndex = 32
		Me.GrEstado.TabStop = False
		Me.ChDeposito.AutoSize = True
		Me.ChDeposito.BackColor = System.Drawing.Color.Transparent
		Me.ChDeposito.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ChDeposito.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ChDeposito.Location = New System.Drawing.Point(70, 54)
		Me.ChDeposito.Name = "ChDeposito"
		Me.ChDeposito.Size = New System.Drawing.Size(34, 17)
		Me.ChDeposito.TabIndex = 40
		Me.ChDeposito.Text = "D"
		Me.ChDeposito.UseVisualStyleBackColor = False
		Me.ChDeposito.Visible = False
		Me.RaUbicaTodos.AutoSize = True
		Me.RaUbicaTodos.Checked = True
		Me.RaUbicaTodos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.RaUbicaTodos.ForeColor = System.Drawing.SystemColors.ControlText
		Me.RaUbicaTodos.Location = New System.Drawing.Point(4, 84)
		Me.RaUbicaTodos.Name = "RaUbicaTodos"
		Me.RaUbicaTodos.Size = New System.Drawing.Size(54, 17)
		Me.RaUbicaTodos.TabIndex = 2
		Me.RaUbicaTodos.TabStop = True
		Me.RaUbicaTodos.Text = "Todos"
		Me.RaUbicaVendido.AutoSize = True
		Me.RaUbicaVendido.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.RaUbicaVendido.ForeColor = System.Drawing.SystemColors.ControlText
		Me.RaUbicaVendido.Location = New System.Drawing.Point(4, 68)
		Me.RaUbicaVendido.Name = "RaUbicaVendido"
		Me.RaUbicaVendido.Size = New System.Drawing.Size(63, 17)
		Me.RaUbicaVendido.TabIndex = 3
		Me.RaUbicaVendido.Text = "Vendido"
		Me.RaUbicaAlmacen.AutoSize = True
		Me.RaUbicaAlmacen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.RaUbicaAlmacen.ForeColor = System.Drawing.SystemColors.ControlText
		Me.RaUbicaAlmacen.Location = New System.Drawing.Point(4, 53)
		Me.RaUbicaAlmacen.Name = "RaUbicaAlmacen"
		Me.RaUbicaAlmacen.Size = New System.Drawing.Size(65, 17)
		Me.RaUbicaAlmacen.TabIndex = 0
		Me.RaUbicaAlmacen.Text = "Almacén"
		Me.RaUbicaProducido.AutoSize = True
		Me.RaUbicaProducido.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.RaUbicaProducido.ForeColor = System.Drawing.SystemColors.ControlText
		Me.RaUbicaProducido.Location = New System.Drawing.Point(4, 38)
		Me.RaUbicaProducido.Name = "RaUbicaProducido"
		Me.RaUbicaProducido.Size = New System.Drawing.Size(72, 17)
		Me.RaUbicaProducido.TabIndex = 5
		Me.RaUbicaProducido.Text = "Producido"
		Me.RaUbicaTransf.AutoSize = True
		Me.RaUbicaTransf.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.RaUbicaTransf.ForeColor = System.Drawing.SystemColors.ControlText
		Me.RaUbicaTransf.Location = New System.Drawing.Point(4, 23)
		Me.RaUbicaTransf.Name = "RaUbicaTransf"
		Me.RaUbicaTransf.Size = New System.Drawing.Size(89, 17)
		Me.RaUbicaTransf.TabIndex = 1
		Me.RaUbicaTransf.Text = "Transformado"
		Me.RaUbicaRecepcion.AutoSize = True
		Me.RaUbicaRecepcion.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.RaUbicaRecepcion.ForeColor = System.Drawing.SystemColors.ControlText
		Me.RaUbicaRecepcion.Location = New System.Drawing.Point(4, 8)
		Me.RaUbicaRecepcion.Name = "RaUbicaRecepcion"
		Me.RaUbicaRecepcion.Size = New System.Drawing.Size(76, 17)
		Me.RaUbicaRecepcion.TabIndex = 4
		Me.RaUbicaRecepcion.Text = "Recepción"
		Me.GroupBox1.Controls.Add(Me.TFechaCreacionHasta)
		Me.GroupBox1.Controls.Add(Me.BPuesto)
		Me.GroupBox1.Controls.Add(Me.TFechaCreacionDesde)
		Me.GroupBox1.Controls.Add(Me.Label8)
		Me.GroupBox1.Controls.Add(Me.TPuesto)
		Me.GroupBox1.Controls.Add(Me.Label9)
		Me.GroupBox1.Controls.Add(Me.TUsuario)
		Me.GroupBox1.Controls.Add(Me.BFechaCreacionHasta)
		Me.GroupBox1.Controls.Add(Me.Label3)
		Me.GroupBox1.Controls.Add(Me.BFechaCreacionDesde)
		Me.GroupBox1.Controls.Add(Me.Label4)
		Me.GroupBox1.Controls.Add(Me.BUsuario)
		Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.GroupBox1.ForeColor = System.Drawing.SystemColors.Highlight
		Me.GroupBox1.Location = New System.Drawing.Point(1005, 13)
		Me.GroupBox1.Name = "GroupBox1"
		Me.GroupBox1.Size = New System.Drawing.Size(153, 102)
		Me.GroupBox1.TabIndex = 34
		Me.GroupBox1.TabStop = False
		Me.GroupBox1.Text = "Creado por"
		Me.TFechaCreacionHasta.AcceptsReturn = True
		Me.TFechaCreacionHasta.BackColor = System.Drawing.SystemColors.Window
		Me.TFechaCreacionHasta.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.TFechaCreacionHasta.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TFechaCreacionHasta.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TFechaCreacionHasta.Location = New System.Drawing.Point(48, 77)
		Me.TFechaCreacionHasta.MaxLength = 0
		Me.TFechaCreacionHasta.Name = "TFechaCreacionHasta"
		Me.TFechaCreacionHasta.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TFechaCreacionHasta.Size = New System.Drawing.Size(68, 20)
		Me.TFechaCreacionHasta.TabIndex = 15
		Me.BPuesto.BackColor = System.Drawing.SystemColors.Control
		Me.BPuesto.Cursor = System.Windows.Forms.Cursors.Default
		Me.BPuesto.ForeColor = System.Drawing.SystemColors.ControlText
		Me.BPuesto.Location = New System.Drawing.Point(116, 34)
		Me.BPuesto.Name = "BPuesto"
		Me.BPuesto.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.BPuesto.Size = New System.Drawing.Size(33, 21)
		Me.BPuesto.TabIndex = 26
		Me.BPuesto.TabStop = False
		Me.BPuesto.Text = "..."
		Me.BPuesto.UseVisualStyleBackColor = False
		Me.TFechaCreacionDesde.AcceptsReturn = True
		Me.TFechaCreacionDesde.BackColor = System.Drawing.SystemColors.Window
		Me.TFechaCreacionDesde.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.TFechaCreacionDesde.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TFechaCreacionDesde.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TFechaCreacionDesde.Location = New System.Drawing.Point(48, 56)
		Me.TFechaCreacionDesde.MaxLength = 0
		Me.TFechaCreacionDesde.Name = "TFechaCreacionDesde"
		Me.TFechaCreacionDesde.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TFechaCreacionDesde.Size = New System.Drawing.Size(68, 20)
		Me.TFechaCreacionDesde.TabIndex = 16
		Me.Label8.AutoSize = True
		Me.Label8.BackColor = System.Drawing.Color.Transparent
		Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label8.Location = New System.Drawing.Point(4, 81)
		Me.Label8.Name = "Label8"
		Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label8.Size = New System.Drawing.Size(35, 13)
		Me.Label8.TabIndex = 19
		Me.Label8.Text = "Hasta"
		Me.TPuesto.AcceptsReturn = True
		Me.TPuesto.BackColor = System.Drawing.SystemColors.Window
		Me.TPuesto.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.TPuesto.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TPuesto.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TPuesto.Location = New System.Drawing.Point(48, 35)
		Me.TPuesto.MaxLength = 0
		Me.TPuesto.Name = "TPuesto"
		Me.TPuesto.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TPuesto.Size = New System.Drawing.Size(68, 20)
		Me.TPuesto.TabIndex = 21
		Me.Label9.AutoSize = True
		Me.Label9.BackColor = System.Drawing.Color.Transparent
		Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label9.Location = New System.Drawing.Point(4, 60)
		Me.Label9.Name = "Label9"
		Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label9.Size = New System.Drawing.Size(38, 13)
		Me.Label9.TabIndex = 18
		Me.Label9.Text = "Desde"
		Me.TUsuario.AcceptsReturn = True
		Me.TUsuario.BackColor = System.Drawing.SystemColors.Window
		Me.TUsuario.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.TUsuario.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TUsuario.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TUsuario.Location = New System.Drawing.Point(48, 14)
		Me.TUsuario.MaxLength = 0
		Me.TUsuario.Name = "TUsuario"
		Me.TUsuario.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TUsuario.Size = New System.Drawing.Size(68, 20)
		Me.TUsuario.TabIndex = 22
		Me.BFechaCreacionHasta.BackColor = System.Drawing.SystemColors.Control
		Me.BFechaCreacionHasta.Cursor = System.Windows.Forms.Cursors.Default
		Me.BFechaCreacionHasta.ForeColor = System.Drawing.SystemColors.ControlText
		Me.BFechaCreacionHasta.Location = New System.Drawing.Point(116, 77)
		Me.BFechaCreacionHasta.Name = "BFechaCreacionHasta"
		Me.BFechaCreacionHasta.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.BFechaCreacionHasta.Size = New System.Drawing.Size(33, 21)
		Me.BFechaCreacionHasta.TabIndex = 14
		Me.BFechaCreacionHasta.TabStop = False
		Me.BFechaCreacionHasta.Text = "..."
		Me.BFechaCreacionHasta.UseVisualStyleBackColor = False
		Me.Label3.AutoSize = True
		Me.Label3.BackColor = System.Drawing.Color.Transparent
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.Location = New System.Drawing.Point(4, 39)
		Me.Label3.Name = "Label3"
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label3.Size = New System.Drawing.Size(40, 13)
		Me.Label3.TabIndex = 25
		Me.Label3.Text = "Puesto"
		Me.BFechaCreacionDesde.BackColor = System.Drawing.SystemColors.Control
		Me.BFechaCreacionDesde.Cursor = System.Windows.Forms.Cursors.Default
		Me.BFechaCreacionDesde.ForeColor = System.Drawing.SystemColors.ControlText
		Me.BFechaCreacionDesde.Location = New System.Drawing.Point(116, 55)
		Me.BFechaCreacionDesde.Name = "BFechaCreacionDesde"
		Me.BFechaCreacionDesde.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.BFechaCreacionDesde.Size = New System.Drawing.Size(33, 21)
		Me.BFechaCreacionDesde.TabIndex = 17
		Me.BFechaCreacionDesde.TabStop = False
		Me.BFechaCreacionDesde.Text = "..."
		Me.BFechaCreacionDesde.UseVisualStyleBackColor = False
		Me.Label4.AutoSize = True
		Me.Label4.BackColor = System.Drawing.Color.Transparent
		Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label4.Location = New System.Drawing.Point(4, 18)
		Me.Label4.Name = "Label4"
		Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label4.Size = New System.Drawing.Size(43, 13)
		Me.Label4.TabIndex = 24
		Me.Label4.Text = "Usuario"
		Me.BUsuario.BackColor = System.Drawing.SystemColors.Control
		Me.BUsuario.Cursor = System.Windows.Forms.Cursors.Default
		Me.BUsuario.ForeColor = System.Drawing.SystemColors.ControlText
		Me.BUsuario.Location = New System.Drawing.Point(116, 13)
		Me.BUsuario.Name = "BUsuario"
		Me.BUsuario.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.BUsuario.Size = New System.Drawing.Size(33, 21)
		Me.BUsuario.TabIndex = 20
		Me.BUsuario.TabStop = False
		Me.BUsuario.Text = "..."
		Me.BUsuario.UseVisualStyleBackColor = False
		Me.DeclararLotesEnSGIMenuItem.Name = "DeclararLotesEnSGIMenuItem"
		Me.DeclararLotesEnSGIMenuItem.Size = New System.Drawing.Size(269, 22)
		Me.DeclararLotesEnSGIMenuItem.Text = "Declarar lotes en SGI"
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(1184, 638)
		Me.Controls.Add(Me.PanelTop2)
		Me.Controls.Add(Me.PanelInf)
		Me.Controls.Add(Me.TS1)
		Me.Controls.Add(Me.MenuStrip1)
		Me.Name = "FElementosLista"
		Me.Text = "Lista de elementos"
		Me.MenuStrip1.ResumeLayout(false)
		Me.MenuStrip1.PerformLayout
		Me.TS1.ResumeLayout(false)
		Me.TS1.PerformLayout
		Me.PanelInf.ResumeLayout(false)
		Me.PanelInf.PerformLayout
		Me.PanelTop2.ResumeLayout(false)
		Me.TabC.ResumeLayout(false)
		Me.TabLista.ResumeLayout(false)
		CType(Me.GridControl1,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.GridView1,System.ComponentModel.ISupportInitialize).EndInit
		Me.PanelTop.ResumeLayout(false)
		Me.PanelTop.PerformLayout
		Me.GrAgrupacionDatos.ResumeLayout(false)
		Me.GrAgrupacionDatos.PerformLayout
		Me.TabFiltro.ResumeLayout(false)
		Me.GroupBox4.ResumeLayout(false)
		Me.GroupBox4.PerformLayout
		Me.GroupBox7.ResumeLayout(false)
		Me.GroupBox7.PerformLayout
		Me.GroupBox5.ResumeLayout(false)
		Me.GroupBox5.PerformLayout
		Me.GroupBox3.ResumeLayout(false)
		Me.GroupBox3.PerformLayout
		Me.GrPaises.ResumeLayout(false)
		Me.GrPaises.PerformLayout
		Me.GrAgrupacion.ResumeLayout(false)
		Me.GrAgrupacion.PerformLayout
		Me.GrMatanza.ResumeLayout(false)
		Me.GrMatanza.PerformLayout
		Me.GrProduccion.ResumeLayout(false)
		Me.GrProduccion.PerformLayout
		Me.GrVentas.ResumeLayout(false)
		Me.GrFechasCierre.ResumeLayout(false)
		Me.GrFechasCierre.PerformLayout
		Me.GroupBox10.ResumeLayout(false)
		Me.GroupBox10.PerformLayout
		Me.GrEntrTransformacion.ResumeLayout(false)
		Me.GrEntrTransformacion.PerformLayout
		Me.GrCompra.ResumeLayout(false)
		Me.FrFechas.ResumeLayout(false)
		Me.FrFechas.PerformLayout
		Me.GroupBox9.ResumeLayout(false)
		Me.GroupBox9.PerformLayout
		Me.GrGeneral.ResumeLayout(false)
		Me.GrGeneral.PerformLayout
		Me.GrDatos.ResumeLayout(false)
		Me.GrDatos.PerformLayout
		CType(Me.TTipoRegistro.Properties,System.ComponentModel.ISupportInitialize).EndInit
		Me.GrFiltros.ResumeLayout(false)
		Me.GrFiltros.PerformLayout
		Me.GroupBox6.ResumeLayout(false)
		Me.GroupBox6.PerformLayout
		Me.GroupBox2.ResumeLayout(false)
		Me.GroupBox2.PerformLayout
		Me.GrEstado.ResumeLayout(false)
		Me.GrEstado.PerformLayout
		Me.GroupBox1.ResumeLayout(false)
		Me.GroupBox1.PerformLayout
		Me.ResumeLayout(false)
		Me.PerformLayout

End Sub

End Class
End Namespace
