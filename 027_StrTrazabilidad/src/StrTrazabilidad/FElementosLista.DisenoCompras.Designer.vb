Namespace StrTrazabilidad
Partial Class FElementosLista
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Me.BFechaVentaHasta.TabIndex = 30
        Me.BFechaVentaHasta.TabStop = False
        Me.BFechaVentaHasta.Text = "..."
        Me.BFechaVentaHasta.UseVisualStyleBackColor = False
        '
        'BFechaVentaDesde
        '
        Me.BFechaVentaDesde.BackColor = System.Drawing.SystemColors.Control
        Me.BFechaVentaDesde.Cursor = System.Windows.Forms.Cursors.Default
        Me.BFechaVentaDesde.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFechaVentaDesde.Location = New System.Drawing.Point(108, 20)
        Me.BFechaVentaDesde.Name = "BFechaVentaDesde"
        Me.BFechaVentaDesde.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BFechaVentaDesde.Size = New System.Drawing.Size(33, 21)
        Me.BFechaVentaDesde.TabIndex = 32
        Me.BFechaVentaDesde.TabStop = False
        Me.BFechaVentaDesde.Text = "..."
        Me.BFechaVentaDesde.UseVisualStyleBackColor = False
        '
        'GroupBox10
        '
        Me.GroupBox10.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox10.Controls.Add(Me.TPedidoVenta)
        Me.GroupBox10.Controls.Add(Me.TextBox1)
        Me.GroupBox10.Controls.Add(Me.Label30)
        Me.GroupBox10.Controls.Add(Me.BCentro)
        Me.GroupBox10.Controls.Add(Me.Label25)
        Me.GroupBox10.Controls.Add(Me.TCliente)
        Me.GroupBox10.Controls.Add(Me.Label26)
        Me.GroupBox10.Controls.Add(Me.BCliente)
        Me.GroupBox10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox10.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GroupBox10.Location = New System.Drawing.Point(162, 15)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox10.Size = New System.Drawing.Size(244, 80)
        Me.GroupBox10.TabIndex = 38
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Pedido/albarán de venta asociado"
        '
        'TPedidoVenta
        '
        Me.TPedidoVenta.AcceptsReturn = True
        Me.TPedidoVenta.BackColor = System.Drawing.SystemColors.Window
        Me.TPedidoVenta.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TPedidoVenta.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TPedidoVenta.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TPedidoVenta.Location = New System.Drawing.Point(56, 56)
        Me.TPedidoVenta.MaxLength = 0
        Me.TPedidoVenta.Name = "TPedidoVenta"
        Me.TPedidoVenta.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TPedidoVenta.Size = New System.Drawing.Size(169, 20)
        Me.TPedidoVenta.TabIndex = 31
        '
        'TextBox1
        '
        Me.TextBox1.AcceptsReturn = True
        Me.TextBox1.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBox1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextBox1.Location = New System.Drawing.Point(56, 35)
        Me.TextBox1.MaxLength = 0
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox1.Size = New System.Drawing.Size(136, 20)
        Me.TextBox1.TabIndex = 34
        Me.TextBox1.Visible = False
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.BackColor = System.Drawing.Color.Transparent
        Me.Label30.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label30.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label30.Location = New System.Drawing.Point(4, 39)
        Me.Label30.Name = "Label30"
        Me.Label30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label30.Size = New System.Drawing.Size(38, 13)
        Me.Label30.TabIndex = 35
        Me.Label30.Text = "Centro"
        Me.Label30.Visible = False
        '
        'BCentro
        '
        Me.BCentro.BackColor = System.Drawing.SystemColors.Control
        Me.BCentro.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCentro.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCentro.Location = New System.Drawing.Point(192, 35)
        Me.BCentro.Name = "BCentro"
        Me.BCentro.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCentro.Size = New System.Drawing.Size(33, 21)
        Me.BCentro.TabIndex = 33
        Me.BCentro.TabStop = False
        Me.BCentro.Text = "..."
        Me.BCentro.UseVisualStyleBackColor = False
        Me.BCentro.Visible = False
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label25.Location = New System.Drawing.Point(4, 60)
        Me.Label25.Name = "Label25"
        Me.Label25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label25.Size = New System.Drawing.Size(40, 13)
        Me.Label25.TabIndex = 32
        Me.Label25.Text = "Pedido"
        '
        'TCliente
        '
        Me.TCliente.AcceptsReturn = True
        Me.TCliente.BackColor = System.Drawing.SystemColors.Window
        Me.TCliente.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TCliente.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TCliente.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TCliente.Location = New System.Drawing.Point(56, 14)
        Me.TCliente.MaxLength = 0
        Me.TCliente.Name = "TCliente"
        Me.TCliente.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TCliente.Size = New System.Drawing.Size(136, 20)
        Me.TCliente.TabIndex = 28
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label26.Location = New System.Drawing.Point(4, 18)
        Me.Label26.Name = "Label26"
        Me.Label26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label26.Size = New System.Drawing.Size(39, 13)
        Me.Label26.TabIndex = 29
        Me.Label26.Text = "Cliente"
        '
        'BCliente
        '
        Me.BCliente.BackColor = System.Drawing.SystemColors.Control
        Me.BCliente.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCliente.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCliente.Location = New System.Drawing.Point(192, 13)
        Me.BCliente.Name = "BCliente"
        Me.BCliente.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCliente.Size = New System.Drawing.Size(33, 21)
        Me.BCliente.TabIndex = 27
        Me.BCliente.TabStop = False
        Me.BCliente.Text = "..."
        Me.BCliente.UseVisualStyleBackColor = False
        '
        'GrEntrTransformacion
        '
        Me.GrEntrTransformacion.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GrEntrTransformacion.Controls.Add(Me.BDestinoProceso)
        Me.GrEntrTransformacion.Controls.Add(Me.TDestinoProceso)
        Me.GrEntrTransformacion.Controls.Add(Me.Label69)
        Me.GrEntrTransformacion.Controls.Add(Me.BDestinoTipoTransf)
        Me.GrEntrTransformacion.Controls.Add(Me.TDestinoTipoTransf)
        Me.GrEntrTransformacion.Controls.Add(Me.Label68)
        Me.GrEntrTransformacion.Controls.Add(Me.BLineaDestino)
        Me.GrEntrTransformacion.Controls.Add(Me.TLineaDestino)
        Me.GrEntrTransformacion.Controls.Add(Me.LLineaDestino)
        Me.GrEntrTransformacion.Controls.Add(Me.TSublote)
        Me.GrEntrTransformacion.Controls.Add(Me.LSublote)
        Me.GrEntrTransformacion.Controls.Add(Me.TLote2Destino)
        Me.GrEntrTransformacion.Controls.Add(Me.Label48)
        Me.GrEntrTransformacion.Controls.Add(Me.BSeriePrDestino)
        Me.GrEntrTransformacion.Controls.Add(Me.TParteDestino)
        Me.GrEntrTransformacion.Controls.Add(Me.Label47)
        Me.GrEntrTransformacion.Controls.Add(Me.TSeriePrDestino)
        Me.GrEntrTransformacion.Controls.Add(Me.Label46)
        Me.GrEntrTransformacion.Controls.Add(Me.TLoteDestino)
        Me.GrEntrTransformacion.Controls.Add(Me.Label32)
        Me.GrEntrTransformacion.Controls.Add(Me.TOperario)
        Me.GrEntrTransformacion.Controls.Add(Me.Label19)
        Me.GrEntrTransformacion.Controls.Add(Me.BOperario)
        Me.GrEntrTransformacion.Controls.Add(Me.TFechaEntradaHasta)
        Me.GrEntrTransformacion.Controls.Add(Me.TFechaEntradaDesde)
        Me.GrEntrTransformacion.Controls.Add(Me.Label17)
        Me.GrEntrTransformacion.Controls.Add(Me.Label18)
        Me.GrEntrTransformacion.Controls.Add(Me.BFechaEntradaHasta)
        Me.GrEntrTransformacion.Controls.Add(Me.BFechaEntradaDesde)
        Me.GrEntrTransformacion.Controls.Add(Me.ChEscaner)
        Me.GrEntrTransformacion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrEntrTransformacion.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GrEntrTransformacion.Location = New System.Drawing.Point(4, 238)
        Me.GrEntrTransformacion.Name = "GrEntrTransformacion"
        Me.GrEntrTransformacion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GrEntrTransformacion.Size = New System.Drawing.Size(849, 82)
        Me.GrEntrTransformacion.TabIndex = 32
        Me.GrEntrTransformacion.TabStop = False
        Me.GrEntrTransformacion.Tag = "1"
        Me.GrEntrTransformacion.Text = "Destino producción (MATERIA PRIMA que ha entrado en transformación)"
        '
        'BDestinoProceso
        '
        Me.BDestinoProceso.BackColor = System.Drawing.SystemColors.Control
        Me.BDestinoProceso.Cursor = System.Windows.Forms.Cursors.Default
        Me.BDestinoProceso.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BDestinoProceso.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BDestinoProceso.Location = New System.Drawing.Point(307, 37)
        Me.BDestinoProceso.Name = "BDestinoProceso"
        Me.BDestinoProceso.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BDestinoProceso.Size = New System.Drawing.Size(33, 21)
        Me.BDestinoProceso.TabIndex = 70
        Me.BDestinoProceso.TabStop = False
        Me.BDestinoProceso.Text = "..."
        Me.BDestinoProceso.UseVisualStyleBackColor = False
        '
        'TDestinoProceso
        '
        Me.TDestinoProceso.AcceptsReturn = True
        Me.TDestinoProceso.BackColor = System.Drawing.SystemColors.Window
        Me.TDestinoProceso.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TDestinoProceso.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDestinoProceso.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TDestinoProceso.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDestinoProceso.Location = New System.Drawing.Point(235, 38)
        Me.TDestinoProceso.MaxLength = 0
        Me.TDestinoProceso.Name = "TDestinoProceso"
        Me.TDestinoProceso.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TDestinoProceso.Size = New System.Drawing.Size(71, 20)
        Me.TDestinoProceso.TabIndex = 68
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.BackColor = System.Drawing.Color.Transparent
        Me.Label69.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label69.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label69.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label69.Location = New System.Drawing.Point(169, 43)
        Me.Label69.Name = "Label69"
        Me.Label69.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label69.Size = New System.Drawing.Size(46, 13)
        Me.Label69.TabIndex = 69
        Me.Label69.Text = "Proceso"
        '
        'BDestinoTipoTransf
        '
        Me.BDestinoTipoTransf.BackColor = System.Drawing.SystemColors.Control
        Me.BDestinoTipoTransf.Cursor = System.Windows.Forms.Cursors.Default
        Me.BDestinoTipoTransf.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BDestinoTipoTransf.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BDestinoTipoTransf.Location = New System.Drawing.Point(307, 16)
        Me.BDestinoTipoTransf.Name = "BDestinoTipoTransf"
        Me.BDestinoTipoTransf.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BDestinoTipoTransf.Size = New System.Drawing.Size(33, 21)
        Me.BDestinoTipoTransf.TabIndex = 67
        Me.BDestinoTipoTransf.TabStop = False
        Me.BDestinoTipoTransf.Text = "..."
        Me.BDestinoTipoTransf.UseVisualStyleBackColor = False
        '
        'TDestinoTipoTransf
        '
        Me.TDestinoTipoTransf.AcceptsReturn = True
        Me.TDestinoTipoTransf.BackColor = System.Drawing.SystemColors.Window
        Me.TDestinoTipoTransf.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TDestinoTipoTransf.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDestinoTipoTransf.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TDestinoTipoTransf.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDestinoTipoTransf.Location = New System.Drawing.Point(235, 17)
        Me.TDestinoTipoTransf.MaxLength = 0
        Me.TDestinoTipoTransf.Name = "TDestinoTipoTransf"
        Me.TDestinoTipoTransf.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TDestinoTipoTransf.Size = New System.Drawing.Size(71, 20)
        Me.TDestinoTipoTransf.TabIndex = 65
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.BackColor = System.Drawing.Color.Transparent
        Me.Label68.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label68.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label68.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label68.Location = New System.Drawing.Point(169, 22)
        Me.Label68.Name = "Label68"
        Me.Label68.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label68.Size = New System.Drawing.Size(60, 13)
        Me.Label68.TabIndex = 66
        Me.Label68.Text = "Tipo transf."
        '
        'BLineaDestino
        '
        Me.BLineaDestino.BackColor = System.Drawing.SystemColors.Control
        Me.BLineaDestino.Cursor = System.Windows.Forms.Cursors.Default
        Me.BLineaDestino.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BLineaDestino.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BLineaDestino.Location = New System.Drawing.Point(808, 17)
        Me.BLineaDestino.Name = "BLineaDestino"
        Me.BLineaDestino.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BLineaDestino.Size = New System.Drawing.Size(33, 21)
        Me.BLineaDestino.TabIndex = 64
        Me.BLineaDestino.TabStop = False
        Me.BLineaDestino.Text = "..."
        Me.BLineaDestino.UseVisualStyleBackColor = False
        '
        'TLineaDestino
        '
        Me.TLineaDestino.AcceptsReturn = True
        Me.TLineaDestino.BackColor = System.Drawing.SystemColors.Window
        Me.TLineaDestino.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TLineaDestino.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TLineaDestino.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TLineaDestino.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TLineaDestino.Location = New System.Drawing.Point(740, 17)
        Me.TLineaDestino.MaxLength = 0
        Me.TLineaDestino.Name = "TLineaDestino"
        Me.TLineaDestino.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TLineaDestino.Size = New System.Drawing.Size(66, 20)
        Me.TLineaDestino.TabIndex = 62
        '
        'LLineaDestino
        '
        Me.LLineaDestino.AutoSize = True
        Me.LLineaDestino.BackColor = System.Drawing.Color.Transparent
        Me.LLineaDestino.Cursor = System.Windows.Forms.Cursors.Default
        Me.LLineaDestino.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LLineaDestino.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LLineaDestino.Location = New System.Drawing.Point(707, 20)
        Me.LLineaDestino.Name = "LLineaDestino"
        Me.LLineaDestino.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LLineaDestino.Size = New System.Drawing.Size(35, 13)
        Me.LLineaDestino.TabIndex = 63
        Me.LLineaDestino.Text = "Línea"
        '
        'TSublote
        '
        Me.TSublote.AcceptsReturn = True
        Me.TSublote.BackColor = System.Drawing.SystemColors.Window
        Me.TSublote.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TSublote.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TSublote.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSublote.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TSublote.Location = New System.Drawing.Point(590, 59)
        Me.TSublote.MaxLength = 0
        Me.TSublote.Name = "TSublote"
        Me.TSublote.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TSublote.Size = New System.Drawing.Size(71, 20)
        Me.TSublote.TabIndex = 48
        '
        'LSublote
        '
        Me.LSublote.AutoSize = True
        Me.LSublote.BackColor = System.Drawing.Color.Transparent
        Me.LSublote.Cursor = System.Windows.Forms.Cursors.Default
        Me.LSublote.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LSublote.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LSublote.Location = New System.Drawing.Point(517, 62)
        Me.LSublote.Name = "LSublote"
        Me.LSublote.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LSublote.Size = New System.Drawing.Size(43, 13)
        Me.LSublote.TabIndex = 49
        Me.LSublote.Text = "Sublote"
        '
        'TLote2Destino
        '
        Me.TLote2Destino.AcceptsReturn = True
        Me.TLote2Destino.BackColor = System.Drawing.SystemColors.Window
        Me.TLote2Destino.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TLote2Destino.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TLote2Destino.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TLote2Destino.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TLote2Destino.Location = New System.Drawing.Point(397, 38)
        Me.TLote2Destino.MaxLength = 0
        Me.TLote2Destino.Name = "TLote2Destino"
        Me.TLote2Destino.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TLote2Destino.Size = New System.Drawing.Size(105, 20)
        Me.TLote2Destino.TabIndex = 46
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.BackColor = System.Drawing.Color.Transparent
        Me.Label48.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label48.Location = New System.Drawing.Point(352, 43)
        Me.Label48.Name = "Label48"
        Me.Label48.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label48.Size = New System.Drawing.Size(34, 13)
        Me.Label48.TabIndex = 47
        Me.Label48.Text = "Lote2"
        '
        'BSeriePrDestino
        '
        Me.BSeriePrDestino.BackColor = System.Drawing.SystemColors.Control
        Me.BSeriePrDestino.Cursor = System.Windows.Forms.Cursors.Default
        Me.BSeriePrDestino.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BSeriePrDestino.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BSeriePrDestino.Location = New System.Drawing.Point(469, 58)
        Me.BSeriePrDestino.Name = "BSeriePrDestino"
        Me.BSeriePrDestino.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BSeriePrDestino.Size = New System.Drawing.Size(33, 21)
        Me.BSeriePrDestino.TabIndex = 45
        Me.BSeriePrDestino.TabStop = False
        Me.BSeriePrDestino.Text = "..."
        Me.BSeriePrDestino.UseVisualStyleBackColor = False
        '
        'TParteDestino
        '
        Me.TParteDestino.AcceptsReturn = True
        Me.TParteDestino.BackColor = System.Drawing.SystemColors.Window
        Me.TParteDestino.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TParteDestino.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TParteDestino.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TParteDestino.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TParteDestino.Location = New System.Drawing.Point(590, 17)
        Me.TParteDestino.MaxLength = 0
        Me.TParteDestino.Name = "TParteDestino"
        Me.TParteDestino.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TParteDestino.Size = New System.Drawing.Size(105, 20)
        Me.TParteDestino.TabIndex = 43
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.BackColor = System.Drawing.Color.Transparent
        Me.Label47.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label47.Location = New System.Drawing.Point(517, 22)
        Me.Label47.Name = "Label47"
        Me.Label47.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label47.Size = New System.Drawing.Size(69, 13)
        Me.Label47.TabIndex = 44
        Me.Label47.Text = "Parte destino"
        '
        'TSeriePrDestino
        '
        Me.TSeriePrDestino.AcceptsReturn = True
        Me.TSeriePrDestino.BackColor = System.Drawing.SystemColors.Window
        Me.TSeriePrDestino.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TSeriePrDestino.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TSeriePrDestino.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSeriePrDestino.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TSeriePrDestino.Location = New System.Drawing.Point(397, 59)
        Me.TSeriePrDestino.MaxLength = 0
        Me.TSeriePrDestino.Name = "TSeriePrDestino"
        Me.TSeriePrDestino.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TSeriePrDestino.Size = New System.Drawing.Size(71, 20)
        Me.TSeriePrDestino.TabIndex = 41
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.BackColor = System.Drawing.Color.Transparent
        Me.Label46.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label46.Location = New System.Drawing.Point(352, 64)
        Me.Label46.Name = "Label46"
        Me.Label46.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label46.Size = New System.Drawing.Size(31, 13)
        Me.Label46.TabIndex = 42
        Me.Label46.Text = "Serie"
        '
        'TLoteDestino
        '
        Me.TLoteDestino.AcceptsReturn = True
        Me.TLoteDestino.BackColor = System.Drawing.SystemColors.Window
        Me.TLoteDestino.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TLoteDestino.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TLoteDestino.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TLoteDestino.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TLoteDestino.Location = New System.Drawing.Point(397, 17)
        Me.TLoteDestino.MaxLength = 0
        Me.TLoteDestino.Name = "TLoteDestino"
        Me.TLoteDestino.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TLoteDestino.Size = New System.Drawing.Size(105, 20)
        Me.TLoteDestino.TabIndex = 27
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.BackColor = System.Drawing.Color.Transparent
        Me.Label32.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label32.Location = New System.Drawing.Point(352, 22)
        Me.Label32.Name = "Label32"
        Me.Label32.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label32.Size = New System.Drawing.Size(45, 13)
        Me.Label32.TabIndex = 28
        Me.Label32.Text = "Lote ds."
        '
        'TOperario
        '
        Me.TOperario.AcceptsReturn = True
        Me.TOperario.BackColor = System.Drawing.SystemColors.Window
        Me.TOperario.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TOperario.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TOperario.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TOperario.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TOperario.Location = New System.Drawing.Point(590, 38)
        Me.TOperario.MaxLength = 0
        Me.TOperario.Name = "TOperario"
        Me.TOperario.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TOperario.Size = New System.Drawing.Size(71, 20)
        Me.TOperario.TabIndex = 37
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(517, 41)
        Me.Label19.Name = "Label19"
        Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label19.Size = New System.Drawing.Size(47, 13)
        Me.Label19.TabIndex = 38
        Me.Label19.Text = "Operario"
        '
        'BOperario
        '
        Me.BOperario.BackColor = System.Drawing.SystemColors.Control
        Me.BOperario.Cursor = System.Windows.Forms.Cursors.Default
        Me.BOperario.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BOperario.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BOperario.Location = New System.Drawing.Point(662, 38)
        Me.BOperario.Name = "BOperario"
        Me.BOperario.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BOperario.Size = New System.Drawing.Size(33, 21)
        Me.BOperario.TabIndex = 36
        Me.BOperario.TabStop = False
        Me.BOperario.Text = "..."
        Me.BOperario.UseVisualStyleBackColor = False
        '
        'TFechaEntradaHasta
        '
        Me.TFechaEntradaHasta.AcceptsReturn = True
        Me.TFechaEntradaHasta.BackColor = System.Drawing.SystemColors.Window
        Me.TFechaEntradaHasta.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TFechaEntradaHasta.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFechaEntradaHasta.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TFechaEntradaHasta.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFechaEntradaHasta.Location = New System.Drawing.Point(49, 38)
        Me.TFechaEntradaHasta.MaxLength = 0
        Me.TFechaEntradaHasta.Name = "TFechaEntradaHasta"
        Me.TFechaEntradaHasta.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFechaEntradaHasta.Size = New System.Drawing.Size(71, 20)
        Me.TFechaEntradaHasta.TabIndex = 31
        '
        'TFechaEntradaDesde
        '
        Me.TFechaEntradaDesde.AcceptsReturn = True
        Me.TFechaEntradaDesde.BackColor = System.Drawing.SystemColors.Window
        Me.TFechaEntradaDesde.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TFechaEntradaDesde.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFechaEntradaDesde.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TFechaEntradaDesde.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFechaEntradaDesde.Location = New System.Drawing.Point(49, 17)
        Me.TFechaEntradaDesde.MaxLength = 0
        Me.TFechaEntradaDesde.Name = "TFechaEntradaDesde"
        Me.TFechaEntradaDesde.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFechaEntradaDesde.Size = New System.Drawing.Size(71, 20)
        Me.TFechaEntradaDesde.TabIndex = 33
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(4, 21)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label17.Size = New System.Drawing.Size(38, 13)
        Me.Label17.TabIndex = 35
        Me.Label17.Text = "Desde"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(4, 41)
        Me.Label18.Name = "Label18"
        Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label18.Size = New System.Drawing.Size(35, 13)
        Me.Label18.TabIndex = 34
        Me.Label18.Text = "Hasta"
        '
        'BFechaEntradaHasta
        '
        Me.BFechaEntradaHasta.BackColor = System.Drawing.SystemColors.Control
        Me.BFechaEntradaHasta.Cursor = System.Windows.Forms.Cursors.Default
        Me.BFechaEntradaHasta.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BFechaEntradaHasta.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFechaEntradaHasta.Location = New System.Drawing.Point(120, 38)
        Me.BFechaEntradaHasta.Name = "BFechaEntradaHasta"
        Me.BFechaEntradaHasta.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BFechaEntradaHasta.Size = New System.Drawing.Size(33, 21)
        Me.BFechaEntradaHasta.TabIndex = 30
        Me.BFechaEntradaHasta.TabStop = False
        Me.BFechaEntradaHasta.Text = "..."
        Me.BFechaEntradaHasta.UseVisualStyleBackColor = False
        '
        'BFechaEntradaDesde
        '
        Me.BFechaEntradaDesde.BackColor = System.Drawing.SystemColors.Control
        Me.BFechaEntradaDesde.Cursor = System.Windows.Forms.Cursors.Default
        Me.BFechaEntradaDesde.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BFechaEntradaDesde.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFechaEntradaDesde.Location = New System.Drawing.Point(120, 17)
        Me.BFechaEntradaDesde.Name = "BFechaEntradaDesde"
        Me.BFechaEntradaDesde.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BFechaEntradaDesde.Size = New System.Drawing.Size(33, 21)
        Me.BFechaEntradaDesde.TabIndex = 32
        Me.BFechaEntradaDesde.TabStop = False
        Me.BFechaEntradaDesde.Text = "..."
        Me.BFechaEntradaDesde.UseVisualStyleBackColor = False
        '
        'ChEscaner
        '
        Me.ChEscaner.AutoSize = True
        Me.ChEscaner.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChEscaner.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChEscaner.Location = New System.Drawing.Point(9, 61)
        Me.ChEscaner.Name = "ChEscaner"
        Me.ChEscaner.Size = New System.Drawing.Size(143, 17)
        Me.ChEscaner.TabIndex = 40
        Me.ChEscaner.Text = "(Usar fecha de escaneo)"
        Me.ToolTip1.SetToolTip(Me.ChEscaner, "Fecha de escaneo")
        Me.ChEscaner.UseVisualStyleBackColor = True
        '
        'GrCompra
        '
        Me.GrCompra.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GrCompra.Controls.Add(Me.FrFechas)
        Me.GrCompra.Controls.Add(Me.GroupBox9)
        Me.GrCompra.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrCompra.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GrCompra.Location = New System.Drawing.Point(4, 125)
        Me.GrCompra.Name = "GrCompra"
        Me.GrCompra.Size = New System.Drawing.Size(406, 111)
        Me.GrCompra.TabIndex = 40
        Me.GrCompra.TabStop = False
        Me.GrCompra.Text = "Origen compra"
        '
        'FrFechas
        '
        Me.FrFechas.BackColor = System.Drawing.Color.Transparent
        Me.FrFechas.Controls.Add(Me.TFechaRecepcionHasta)
        Me.FrFechas.Controls.Add(Me.TFechaRecepcionDesde)
        Me.FrFechas.Controls.Add(Me.LFecha_1)
        Me.FrFechas.Controls.Add(Me.LFecha_0)
        Me.FrFechas.Controls.Add(Me.BFechaRecepcionDesde)
        Me.FrFechas.Controls.Add(Me.BFechaRecepcionHasta)
        Me.FrFechas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FrFechas.ForeColor = System.Drawing.SystemColors.Highlight
        Me.FrFechas.Location = New System.Drawing.Point(9, 15)
        Me.FrFechas.Name = "FrFechas"
        Me.FrFechas.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrFechas.Size = New System.Drawing.Size(147, 87)
        Me.FrFechas.TabIndex = 30
        Me.FrFechas.TabStop = False
        Me.FrFechas.Text = "Fechas recepción"
        '
        'TFechaRecepcionHasta
        '
        Me.TFechaRecepcionHasta.AcceptsReturn = True
        Me.TFechaRecepcionHasta.BackColor = System.Drawing.SystemColors.Window
        Me.TFechaRecepcionHasta.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TFechaRecepcionHasta.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFechaRecepcionHasta.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFechaRecepcionHasta.Location = New System.Drawing.Point(40, 41)
        Me.TFechaRecepcionHasta.MaxLength = 0
        Me.TFechaRecepcionHasta.Name = "TFechaRecepcionHasta"
        Me.TFechaRecepcionHasta.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFechaRecepcionHasta.Size = New System.Drawing.Size(68, 20)
        Me.TFechaRecepcionHasta.TabIndex = 15
        '
        'TFechaRecepcionDesde
        '
        Me.TFechaRecepcionDesde.AcceptsReturn = True
        Me.TFechaRecepcionDesde.BackColor = System.Drawing.SystemColors.Window
        Me.TFechaRecepcionDesde.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TFechaRecepcionDesde.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFechaRecepcionDesde.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFechaRecepcionDesde.Location = New System.Drawing.Point(40, 20)
        Me.TFechaRecepcionDesde.MaxLength = 0
        Me.TFechaRecepcionDesde.Name = "TFechaRecepcionDesde"
        Me.TFechaRecepcionDesde.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFechaRecepcionDesde.Size = New System.Drawing.Size(68, 20)
        Me.TFechaRecepcionDesde.TabIndex = 16
        '
        'LFecha_1
        '
        Me.LFecha_1.AutoSize = True
        Me.LFecha_1.BackColor = System.Drawing.Color.Transparent
        Me.LFecha_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFecha_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LFecha_1.Location = New System.Drawing.Point(4, 45)
        Me.LFecha_1.Name = "LFecha_1"
        Me.LFecha_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFecha_1.Size = New System.Drawing.Size(35, 13)
        Me.LFecha_1.TabIndex = 19
        Me.LFecha_1.Text = "Hasta"
        '
        'LFecha_0
        '
        Me.LFecha_0.AutoSize = True
        Me.LFecha_0.BackColor = System.Drawing.Color.Transparent
        Me.LFecha_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFecha_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LFecha_0.Location = New System.Drawing.Point(4, 24)
        Me.LFecha_0.Name = "LFecha_0"
        Me.LFecha_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFecha_0.Size = New System.Drawing.Size(38, 13)
        Me.LFecha_0.TabIndex = 18
        Me.LFecha_0.Text = "Desde"
        '
        'BFechaRecepcionDesde
        '
        Me.BFechaRecepcionDesde.BackColor = System.Drawing.SystemColors.Control
        Me.BFechaRecepcionDesde.Cursor = System.Windows.Forms.Cursors.Default
        Me.BFechaRecepcionDesde.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFechaRecepcionDesde.Location = New System.Drawing.Point(108, 19)
        Me.BFechaRecepcionDesde.Name = "BFechaRecepcionDesde"
        Me.BFechaRecepcionDesde.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BFechaRecepcionDesde.Size = New System.Drawing.Size(33, 21)
        Me.BFechaRecepcionDesde.TabIndex = 17
        Me.BFechaRecepcionDesde.TabStop = False
        Me.BFechaRecepcionDesde.Text = "..."
        Me.BFechaRecepcionDesde.UseVisualStyleBackColor = False
        '
        'BFechaRecepcionHasta
        '
        Me.BFechaRecepcionHasta.BackColor = System.Drawing.SystemColors.Control
        Me.BFechaRecepcionHasta.Cursor = System.Windows.Forms.Cursors.Default
        Me.BFechaRecepcionHasta.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFechaRecepcionHasta.Location = New System.Drawing.Point(108, 40)
        Me.BFechaRecepcionHasta.Name = "BFechaRecepcionHasta"
        Me.BFechaRecepcionHasta.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BFechaRecepcionHasta.Size = New System.Drawing.Size(33, 21)
        Me.BFechaRecepcionHasta.TabIndex = 14
        Me.BFechaRecepcionHasta.TabStop = False
        Me.BFechaRecepcionHasta.Text = "..."
        Me.BFechaRecepcionHasta.UseVisualStyleBackColor = False
        '
        'GroupBox9
        '
        Me.GroupBox9.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox9.Controls.Add(Me.TPartida)
        Me.GroupBox9.Controls.Add(Me.TPedidoCompra)
        Me.GroupBox9.Controls.Add(Me.Label22)
        Me.GroupBox9.Controls.Add(Me.TProveedor)
        Me.GroupBox9.Controls.Add(Me.Label23)
        Me.GroupBox9.Controls.Add(Me.BProveedor)
        Me.GroupBox9.Controls.Add(Me.Label24)
        Me.GroupBox9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox9.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GroupBox9.Location = New System.Drawing.Point(162, 17)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox9.Size = New System.Drawing.Size(231, 85)
        Me.GroupBox9.TabIndex = 37
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Pedido/albarán de recepción asociado"
        '
        'TPartida
        '
        Me.TPartida.AcceptsReturn = True
        Me.TPartida.BackColor = System.Drawing.SystemColors.Window
        Me.TPartida.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TPartida.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TPartida.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TPartida.Location = New System.Drawing.Point(81, 60)
        Me.TPartida.MaxLength = 0
        Me.TPartida.Name = "TPartida"
        Me.TPartida.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TPartida.Size = New System.Drawing.Size(144, 20)
        Me.TPartida.TabIndex = 33
        '
        'TPedidoCompra
        '
        Me.TPedidoCompra.AcceptsReturn = True
        Me.TPedidoCompra.BackColor = System.Drawing.SystemColors.Window
        Me.TPedidoCompra.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TPedidoCompra.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TPedidoCompra.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TPedidoCompra.Location = New System.Drawing.Point(81, 39)
        Me.TPedidoCompra.MaxLength = 0
        Me.TPedidoCompra.Name = "TPedidoCompra"
        Me.TPedidoCompra.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TPedidoCompra.Size = New System.Drawing.Size(144, 20)
        Me.TPedidoCompra.TabIndex = 31
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label22.Location = New System.Drawing.Point(4, 43)
        Me.Label22.Name = "Label22"
        Me.Label22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label22.Size = New System.Drawing.Size(40, 13)
        Me.Label22.TabIndex = 32
        Me.Label22.Text = "Pedido"
        '
        'TProveedor
        '
        Me.TProveedor.AcceptsReturn = True
        Me.TProveedor.BackColor = System.Drawing.SystemColors.Window
        Me.TProveedor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TProveedor.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TProveedor.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TProveedor.Location = New System.Drawing.Point(81, 18)
        Me.TProveedor.MaxLength = 0
        Me.TProveedor.Name = "TProveedor"
        Me.TProveedor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TProveedor.Size = New System.Drawing.Size(111, 20)
        Me.TProveedor.TabIndex = 28
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label23.Location = New System.Drawing.Point(4, 22)
        Me.Label23.Name = "Label23"
        Me.Label23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label23.Size = New System.Drawing.Size(56, 13)
        Me.Label23.TabIndex = 29
        Me.Label23.Text = "Proveedor"
        '
        'BProveedor
        '
        Me.BProveedor.BackColor = System.Drawing.SystemColors.Control
        Me.BProveedor.Cursor = System.Windows.Forms.Cursors.Default
        Me.BProveedor.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BProveedor.Location = New System.Drawing.Point(192, 17)
        Me.BProveedor.Name = "BProveedor"
        Me.BProveedor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BProveedor.Size = New System.Drawing.Size(33, 21)
        Me.BProveedor.TabIndex = 27
        Me.BProveedor.TabStop = False
        Me.BProveedor.Text = "..."
        Me.BProveedor.UseVisualStyleBackColor = False
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label24.Location = New System.Drawing.Point(3, 64)
        Me.Label24.Name = "Label24"
        Me.Label24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label24.Size = New System.Drawing.Size(78, 13)
        Me.Label24.TabIndex = 34
        Me.Label24.Text = "Partida compra"
        '
        'GrGeneral
        '
        Me.GrGeneral.Controls.Add(Me.GrDatos)
        Me.GrGeneral.Controls.Add(Me.ChAgrupacion)
        Me.GrGeneral.Controls.Add(Me.ChVenta)
        Me.GrGeneral.Controls.Add(Me.ChProduccion)
        Me.GrGeneral.Controls.Add(Me.ChEntrTransformacion)
        Me.GrGeneral.Controls.Add(Me.ChCompras)
        Me.GrGeneral.Controls.Add(Me.ChMatanza)
        Me.GrGeneral.Controls.Add(Me.GrFiltros)
        Me.GrGeneral.Controls.Add(Me.GroupBox6)
        Me.GrGeneral.Controls.Add(Me.GroupBox2)
        Me.GrGeneral.Controls.Add(Me.GrEstado)
        Me.GrGeneral.Controls.Add(Me.GroupBox1)
        Me.GrGeneral.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrGeneral.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GrGeneral.Location = New System.Drawing.Point(4, 3)
        Me.GrGeneral.Name = "GrGeneral"
        Me.GrGeneral.Size = New System.Drawing.Size(1164, 119)
        Me.GrGeneral.TabIndex = 39
        Me.GrGeneral.TabStop = False
        Me.GrGeneral.Text = "GENERALES"
        '
        'GrDatos
        '
        Me.GrDatos.Controls.Add(Me.TTipoRegistro)
        Me.GrDatos.Controls.Add(Me.LabelControl4)
        Me.GrDatos.Controls.Add(Me.CoBloqueado)
        Me.GrDatos.Controls.Add(Me.Label64)
        Me.GrDatos.Controls.Add(Me.CoEstado)
        Me.GrDatos.Controls.Add(Me.Label15)
        Me.GrDatos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrDatos.Location = New System.Drawing.Point(629, 11)
        Me.GrDatos.Name = "GrDatos"
        Me.GrDatos.Size = New System.Drawing.Size(163, 80)
        Me.GrDatos.TabIndex = 46
        Me.GrDatos.TabStop = False
        '
        'TTipoRegistro
        '
        Me.TTipoRegistro.Location = New System.Drawing.Point(74, 11)
        Me.TTipoRegistro.Name = "TTipoRegistro"
        Me.TTipoRegistro.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TTipoRegistro.Size = New System.Drawing.Size(76, 20)
        Me.TTipoRegistro.TabIndex = 27
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelControl4.Appearance.Options.UseForeColor = True
        Me.LabelControl4.Location = New System.Drawing.Point(10, 14)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(60, 13)
        Me.LabelControl4.TabIndex = 26
        Me.LabelControl4.Text = "Tipo registro"
        '
        'CoBloqueado
        '
        Me.CoBloqueado.BackColor = System.Drawing.SystemColors.Window
        Me.CoBloqueado.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoBloqueado.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoBloqueado.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoBloqueado.Location = New System.Drawing.Point(74, 56)
        Me.CoBloqueado.Name = "CoBloqueado"
        Me.CoBloqueado.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoBloqueado.Size = New System.Drawing.Size(77, 21)
        Me.CoBloqueado.TabIndex = 96
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.BackColor = System.Drawing.Color.Transparent
        Me.Label64.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label64.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label64.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label64.Location = New System.Drawing.Point(10, 60)
        Me.Label64.Name = "Label64"
        Me.Label64.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label64.Size = New System.Drawing.Size(58, 13)
        Me.Label64.TabIndex = 97
        Me.Label64.Text = "Bloqueado"
        '
        'CoEstado
        '
        Me.CoEstado.BackColor = System.Drawing.SystemColors.Window
        Me.CoEstado.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoEstado.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoEstado.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoEstado.Location = New System.Drawing.Point(74, 33)
        Me.CoEstado.Name = "CoEstado"
        Me.CoEstado.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoEstado.Size = New System.Drawing.Size(77, 21)
        Me.CoEstado.TabIndex = 92
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(12, 36)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(40, 13)
        Me.Label15.TabIndex = 93
        Me.Label15.Text = "Estado"
        '
        'ChAgrupacion
        '
        Me.ChAgrupacion.AutoSize = True
        Me.ChAgrupacion.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ChAgrupacion.Checked = True
        Me.ChAgrupacion.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChAgrupacion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChAgrupacion.Location = New System.Drawing.Point(647, 97)
        Me.ChAgrupacion.Name = "ChAgrupacion"
        Me.ChAgrupacion.Size = New System.Drawing.Size(80, 17)
        Me.ChAgrupacion.TabIndex = 45
        Me.ChAgrupacion.Text = "Agrupación"
        Me.ChAgrupacion.UseVisualStyleBackColor = False
        '
        'ChVenta
        '
        Me.ChVenta.AutoSize = True
        Me.ChVenta.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ChVenta.Checked = True
        Me.ChVenta.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChVenta.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChVenta.Location = New System.Drawing.Point(733, 98)
        Me.ChVenta.Name = "ChVenta"
        Me.ChVenta.Size = New System.Drawing.Size(54, 17)
        Me.ChVenta.TabIndex = 44
        Me.ChVenta.Text = "Venta"
        Me.ChVenta.UseVisualStyleBackColor = False
        '
        'ChProduccion
        '
        Me.ChProduccion.AutoSize = True
        Me.ChProduccion.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ChProduccion.Checked = True
        Me.ChProduccion.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChProduccion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChProduccion.Location = New System.Drawing.Point(568, 97)
        Me.ChProduccion.Name = "ChProduccion"
        Me.ChProduccion.Size = New System.Drawing.Size(80, 17)
        Me.ChProduccion.TabIndex = 43
        Me.ChProduccion.Text = "Producción"
        Me.ChProduccion.UseVisualStyleBackColor = False
        '
        'ChEntrTransformacion
        '
        Me.ChEntrTransformacion.AutoSize = True
        Me.ChEntrTransformacion.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ChEntrTransformacion.Checked = True
        Me.ChEntrTransformacion.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChEntrTransformacion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChEntrTransformacion.Location = New System.Drawing.Point(446, 97)
        Me.ChEntrTransformacion.Name = "ChEntrTransformacion"
        Me.ChEntrTransformacion.Size = New System.Drawing.Size(117, 17)
        Me.ChEntrTransformacion.TabIndex = 42
        Me.ChEntrTransformacion.Text = "Entr.transformación"
        Me.ChEntrTransformacion.UseVisualStyleBackColor = False
        '
        'ChCompras
        '
        Me.ChCompras.AutoSize = True
        Me.ChCompras.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ChCompras.Checked = True
        Me.ChCompras.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChCompras.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChCompras.Location = New System.Drawing.Point(304, 97)
        Me.ChCompras.Name = "ChCompras"
        Me.ChCompras.Size = New System.Drawing.Size(62, 17)
        Me.ChCompras.TabIndex = 39
        Me.ChCompras.Text = "Compra"
        Me.ChCompras.UseVisualStyleBackColor = False
        '
        'ChMatanza
        '
        Me.ChMatanza.AutoSize = True
        Me.ChMatanza.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ChMatanza.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChMatanza.Location = New System.Drawing.Point(373, 97)
        Me.ChMatanza.Name = "ChMatanza"
        Me.ChMatanza.Size = New System.Drawing.Size(69, 17)
        Me.ChMatanza.TabIndex = 38
        Me.ChMatanza.Text = "Sacrificio"
        Me.ChMatanza.UseVisualStyleBackColor = False
        '
        'GrFiltros
        '
        Me.GrFiltros.Controls.Add(Me.TId)
        Me.GrFiltros.Controls.Add(Me.Label20)
        Me.GrFiltros.Controls.Add(Me.BArticulo)
        Me.GrFiltros.Controls.Add(Me.TFamilia)
        Me.GrFiltros.Controls.Add(Me.TArticulo)
        Me.GrFiltros.Controls.Add(Me.Label1)
        Me.GrFiltros.Controls.Add(Me.TTipoArticulo)
        Me.GrFiltros.Controls.Add(Me.Label13)
        Me.GrFiltros.Controls.Add(Me.Label2)
        Me.GrFiltros.Controls.Add(Me.BTipoArticulo)
        Me.GrFiltros.Controls.Add(Me.BFamilia)
        Me.GrFiltros.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrFiltros.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GrFiltros.Location = New System.Drawing.Point(6, 11)
        Me.GrFiltros.Name = "GrFiltros"
        Me.GrFiltros.Size = New System.Drawing.Size(184, 102)
        Me.GrFiltros.TabIndex = 33
        Me.GrFiltros.TabStop = False
        '
        'TId
        '
        Me.TId.AcceptsReturn = True
        Me.TId.BackColor = System.Drawing.SystemColors.Window
        Me.TId.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TId.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TId.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TId.Location = New System.Drawing.Point(52, 12)
        Me.TId.MaxLength = 0
        Me.TId.Name = "TId"
        Me.TId.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TId.Size = New System.Drawing.Size(124, 20)
        Me.TId.TabIndex = 27
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(4, 16)
        Me.Label20.Name = "Label20"
        Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label20.Size = New System.Drawing.Size(16, 13)
        Me.Label20.TabIndex = 28
        Me.Label20.Text = "Id"
        '
        'BArticulo
        '
        Me.BArticulo.BackColor = System.Drawing.SystemColors.Control
        Me.BArticulo.Cursor = System.Windows.Forms.Cursors.Default
        Me.BArticulo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BArticulo.Location = New System.Drawing.Point(144, 33)
        Me.BArticulo.Name = "BArticulo"
        Me.BArticulo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BArticulo.Size = New System.Drawing.Size(33, 21)
        Me.BArticulo.TabIndex = 26
        Me.BArticulo.TabStop = False
        Me.BArticulo.Text = "..."
        Me.BArticulo.UseVisualStyleBackColor = False
        '
        'TFamilia
        '
        Me.TFamilia.AcceptsReturn = True
        Me.TFamilia.BackColor = System.Drawing.SystemColors.Window
        Me.TFamilia.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TFamilia.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFamilia.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFamilia.Location = New System.Drawing.Point(52, 54)
        Me.TFamilia.MaxLength = 0
        Me.TFamilia.Name = "TFamilia"
        Me.TFamilia.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFamilia.Size = New System.Drawing.Size(91, 20)
        Me.TFamilia.TabIndex = 21
        '
        'TArticulo
        '
        Me.TArticulo.AcceptsReturn = True
        Me.TArticulo.BackColor = System.Drawing.SystemColors.Window
        Me.TArticulo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TArticulo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TArticulo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TArticulo.Location = New System.Drawing.Point(52, 33)
        Me.TArticulo.MaxLength = 0
        Me.TArticulo.Name = "TArticulo"
    End Sub
End Class
End Namespace
