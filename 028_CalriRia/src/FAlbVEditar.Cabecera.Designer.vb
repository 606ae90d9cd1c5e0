Partial Class FAlbVEditar
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar utilizando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FAlbVEditar))
        Me.GrDepartamento.Controls.Add(Me.BTerceroInterno)
        Me.GrDepartamento.Controls.Add(Me.BCentroCoste)
        Me.GrDepartamento.Controls.Add(Me.TCentroCoste)
        Me.GrDepartamento.Controls.Add(Me.Label5)
        Me.GrDepartamento.Controls.Add(Me.TTerceroInterno)
        Me.GrDepartamento.Controls.Add(Me.LTerceroInterno)
        Me.GrDepartamento.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GrDepartamento.Location = New System.Drawing.Point(455, 19)
        Me.GrDepartamento.Name = "GrDepartamento"
        Me.GrDepartamento.Size = New System.Drawing.Size(163, 92)
        Me.GrDepartamento.TabIndex = 8
        Me.GrDepartamento.TabStop = False
        Me.GrDepartamento.Text = "Departamento"
        '
        'BTerceroInterno
        '
        Me.BTerceroInterno.BackColor = System.Drawing.SystemColors.Control
        Me.BTerceroInterno.Cursor = System.Windows.Forms.Cursors.Default
        Me.BTerceroInterno.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BTerceroInterno.Location = New System.Drawing.Point(126, 40)
        Me.BTerceroInterno.Name = "BTerceroInterno"
        Me.BTerceroInterno.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BTerceroInterno.Size = New System.Drawing.Size(33, 21)
        Me.BTerceroInterno.TabIndex = 0
        Me.BTerceroInterno.TabStop = False
        Me.BTerceroInterno.Text = "..."
        Me.BTerceroInterno.UseVisualStyleBackColor = False
        '
        'BCentroCoste
        '
        Me.BCentroCoste.BackColor = System.Drawing.SystemColors.Control
        Me.BCentroCoste.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCentroCoste.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCentroCoste.Location = New System.Drawing.Point(126, 19)
        Me.BCentroCoste.Name = "BCentroCoste"
        Me.BCentroCoste.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCentroCoste.Size = New System.Drawing.Size(33, 21)
        Me.BCentroCoste.TabIndex = 15
        Me.BCentroCoste.TabStop = False
        Me.BCentroCoste.Text = "..."
        Me.BCentroCoste.UseVisualStyleBackColor = False
        '
        'TCentroCoste
        '
        Me.TCentroCoste.AcceptsReturn = True
        Me.TCentroCoste.BackColor = System.Drawing.SystemColors.Window
        Me.TCentroCoste.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TCentroCoste.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TCentroCoste.Location = New System.Drawing.Point(74, 20)
        Me.TCentroCoste.MaxLength = 20
        Me.TCentroCoste.Name = "TCentroCoste"
        Me.TCentroCoste.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TCentroCoste.Size = New System.Drawing.Size(52, 20)
        Me.TCentroCoste.TabIndex = 14
        Me.TCentroCoste.TabStop = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(1, 23)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(67, 13)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "Centro coste"
        '
        'TTerceroInterno
        '
        Me.TTerceroInterno.AcceptsReturn = True
        Me.TTerceroInterno.BackColor = System.Drawing.SystemColors.Window
        Me.TTerceroInterno.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TTerceroInterno.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TTerceroInterno.Location = New System.Drawing.Point(74, 41)
        Me.TTerceroInterno.MaxLength = 0
        Me.TTerceroInterno.Name = "TTerceroInterno"
        Me.TTerceroInterno.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TTerceroInterno.Size = New System.Drawing.Size(52, 20)
        Me.TTerceroInterno.TabIndex = 17
        Me.TTerceroInterno.TabStop = False
        '
        'LTerceroInterno
        '
        Me.LTerceroInterno.AutoSize = True
        Me.LTerceroInterno.BackColor = System.Drawing.SystemColors.Control
        Me.LTerceroInterno.Cursor = System.Windows.Forms.Cursors.Default
        Me.LTerceroInterno.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LTerceroInterno.Location = New System.Drawing.Point(1, 44)
        Me.LTerceroInterno.Name = "LTerceroInterno"
        Me.LTerceroInterno.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LTerceroInterno.Size = New System.Drawing.Size(67, 13)
        Me.LTerceroInterno.TabIndex = 16
        Me.LTerceroInterno.Text = "Prov. interno"
        '
        'GrTercero
        '
        Me.GrTercero.Controls.Add(Me.ImBloqueo)
        Me.GrTercero.Controls.Add(Me.TCentro)
        Me.GrTercero.Controls.Add(Me.BCentro)
        Me.GrTercero.Controls.Add(Me.L_L_9)
        Me.GrTercero.Controls.Add(Me.LCentro)
        Me.GrTercero.Controls.Add(Me.BTipoTercero)
        Me.GrTercero.Controls.Add(Me.BTercero)
        Me.GrTercero.Controls.Add(Me.TTercero)
        Me.GrTercero.Controls.Add(Me.LTipoTercero)
        Me.GrTercero.Controls.Add(Me.LTercero)
        Me.GrTercero.Controls.Add(Me.LLTercero)
        Me.GrTercero.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GrTercero.Location = New System.Drawing.Point(195, 114)
        Me.GrTercero.Name = "GrTercero"
        Me.GrTercero.Size = New System.Drawing.Size(423, 66)
        Me.GrTercero.TabIndex = 2
        Me.GrTercero.TabStop = False
        Me.GrTercero.Text = "Cliente"
        '
        'ImBloqueo
        '
        Me.ImBloqueo.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImBloqueo.Image = CType(resources.GetObject("ImBloqueo.Image"), System.Drawing.Image)
        Me.ImBloqueo.Location = New System.Drawing.Point(395, 15)
        Me.ImBloqueo.Name = "ImBloqueo"
        Me.ImBloqueo.Size = New System.Drawing.Size(22, 22)
        Me.ImBloqueo.TabIndex = 128
        Me.ImBloqueo.TabStop = False
        Me.ImBloqueo.Visible = False
        '
        'TCentro
        '
        Me.TCentro.AcceptsReturn = True
        Me.TCentro.BackColor = System.Drawing.SystemColors.Window
        Me.TCentro.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TCentro.Enabled = False
        Me.TCentro.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TCentro.Location = New System.Drawing.Point(64, 37)
        Me.TCentro.MaxLength = 0
        Me.TCentro.Name = "TCentro"
        Me.TCentro.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TCentro.Size = New System.Drawing.Size(71, 20)
        Me.TCentro.TabIndex = 8
        '
        'BCentro
        '
        Me.BCentro.BackColor = System.Drawing.SystemColors.Control
        Me.BCentro.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCentro.Enabled = False
        Me.BCentro.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCentro.Location = New System.Drawing.Point(135, 36)
        Me.BCentro.Name = "BCentro"
        Me.BCentro.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCentro.Size = New System.Drawing.Size(33, 21)
        Me.BCentro.TabIndex = 9
        Me.BCentro.TabStop = False
        Me.BCentro.Text = "..."
        Me.BCentro.UseVisualStyleBackColor = False
        '
        'L_L_9
        '
        Me.L_L_9.AutoSize = True
        Me.L_L_9.BackColor = System.Drawing.SystemColors.Control
        Me.L_L_9.Cursor = System.Windows.Forms.Cursors.Default
        Me.L_L_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.L_L_9.Location = New System.Drawing.Point(7, 40)
        Me.L_L_9.Name = "L_L_9"
        Me.L_L_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L_L_9.Size = New System.Drawing.Size(38, 13)
        Me.L_L_9.TabIndex = 7
        Me.L_L_9.Text = "Centro"
        '
        'LCentro
        '
        Me.LCentro.BackColor = System.Drawing.SystemColors.Control
        Me.LCentro.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LCentro.Cursor = System.Windows.Forms.Cursors.Default
        Me.LCentro.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LCentro.Location = New System.Drawing.Point(169, 37)
        Me.LCentro.Name = "LCentro"
        Me.LCentro.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LCentro.Size = New System.Drawing.Size(248, 21)
        Me.LCentro.TabIndex = 10
        '
        'BTipoTercero
        '
        Me.BTipoTercero.BackColor = System.Drawing.SystemColors.Control
        Me.BTipoTercero.Cursor = System.Windows.Forms.Cursors.Default
        Me.BTipoTercero.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BTipoTercero.Location = New System.Drawing.Point(198, 16)
        Me.BTipoTercero.Name = "BTipoTercero"
        Me.BTipoTercero.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BTipoTercero.Size = New System.Drawing.Size(33, 21)
        Me.BTipoTercero.TabIndex = 4
        Me.BTipoTercero.TabStop = False
        Me.BTipoTercero.Text = "..."
        Me.BTipoTercero.UseVisualStyleBackColor = False
        '
        'BTercero
        '
        Me.BTercero.BackColor = System.Drawing.SystemColors.Control
        Me.BTercero.Cursor = System.Windows.Forms.Cursors.Default
        Me.BTercero.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BTercero.Location = New System.Drawing.Point(135, 15)
        Me.BTercero.Name = "BTercero"
        Me.BTercero.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BTercero.Size = New System.Drawing.Size(33, 21)
        Me.BTercero.TabIndex = 2
        Me.BTercero.Text = "..."
        Me.BTercero.UseVisualStyleBackColor = False
        '
        'TTercero
        '
        Me.TTercero.AcceptsReturn = True
        Me.TTercero.BackColor = System.Drawing.SystemColors.Window
        Me.TTercero.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TTercero.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TTercero.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TTercero.Location = New System.Drawing.Point(64, 16)
        Me.TTercero.MaxLength = 0
        Me.TTercero.Name = "TTercero"
        Me.TTercero.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TTercero.Size = New System.Drawing.Size(71, 20)
        Me.TTercero.TabIndex = 1
        '
        'LTipoTercero
        '
        Me.LTipoTercero.BackColor = System.Drawing.SystemColors.Control
        Me.LTipoTercero.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LTipoTercero.Cursor = System.Windows.Forms.Cursors.Default
        Me.LTipoTercero.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LTipoTercero.Location = New System.Drawing.Point(169, 16)
        Me.LTipoTercero.Name = "LTipoTercero"
        Me.LTipoTercero.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LTipoTercero.Size = New System.Drawing.Size(29, 21)
        Me.LTipoTercero.TabIndex = 3
        '
        'LTercero
        '
        Me.LTercero.BackColor = System.Drawing.SystemColors.Control
        Me.LTercero.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LTercero.Cursor = System.Windows.Forms.Cursors.Default
        Me.LTercero.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LTercero.Location = New System.Drawing.Point(231, 15)
        Me.LTercero.Name = "LTercero"
        Me.LTercero.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LTercero.Size = New System.Drawing.Size(186, 22)
        Me.LTercero.TabIndex = 6
        '
        'LLTercero
        '
        Me.LLTercero.AutoSize = True
        Me.LLTercero.BackColor = System.Drawing.SystemColors.Control
        Me.LLTercero.Cursor = System.Windows.Forms.Cursors.Default
        Me.LLTercero.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LLTercero.Location = New System.Drawing.Point(7, 19)
        Me.LLTercero.Name = "LLTercero"
        Me.LLTercero.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LLTercero.Size = New System.Drawing.Size(39, 13)
        Me.LLTercero.TabIndex = 0
        Me.LLTercero.Text = "Cliente"
        '
        'GrFechas
        '
        Me.GrFechas.Controls.Add(Me.LFechaConformacion)
        Me.GrFechas.Controls.Add(Me.LFechaCierre)
        Me.GrFechas.Controls.Add(Me.Label1)
        Me.GrFechas.Controls.Add(Me.BFecha_1)
        Me.GrFechas.Controls.Add(Me.TFecha_1)
        Me.GrFechas.Controls.Add(Me.BFecha_0)
        Me.GrFechas.Controls.Add(Me.TFecha_0)
        Me.GrFechas.Controls.Add(Me.LFecha_1)
        Me.GrFechas.Controls.Add(Me.LFecha_0)
        Me.GrFechas.Controls.Add(Me.L_L_1)
        Me.GrFechas.Controls.Add(Me.L_L_0)
        Me.GrFechas.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GrFechas.Location = New System.Drawing.Point(195, 19)
        Me.GrFechas.Name = "GrFechas"
        Me.GrFechas.Size = New System.Drawing.Size(254, 92)
        Me.GrFechas.TabIndex = 1
        Me.GrFechas.TabStop = False
        Me.GrFechas.Text = "Fechas"
        '
        'LFechaConformacion
        '
        Me.LFechaConformacion.BackColor = System.Drawing.SystemColors.Control
        Me.LFechaConformacion.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LFechaConformacion.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFechaConformacion.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LFechaConformacion.Location = New System.Drawing.Point(173, 65)
        Me.LFechaConformacion.Name = "LFechaConformacion"
        Me.LFechaConformacion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFechaConformacion.Size = New System.Drawing.Size(73, 21)
        Me.LFechaConformacion.TabIndex = 10
        '
        'LFechaCierre
        '
        Me.LFechaCierre.BackColor = System.Drawing.SystemColors.Control
        Me.LFechaCierre.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LFechaCierre.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFechaCierre.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LFechaCierre.Location = New System.Drawing.Point(64, 65)
        Me.LFechaCierre.Name = "LFechaCierre"
        Me.LFechaCierre.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFechaCierre.Size = New System.Drawing.Size(106, 21)
        Me.LFechaCierre.TabIndex = 9
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(5, 69)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(43, 13)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "F.Cierre"
        '
        'BFecha_1
        '
        Me.BFecha_1.BackColor = System.Drawing.SystemColors.Control
        Me.BFecha_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.BFecha_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFecha_1.Location = New System.Drawing.Point(136, 42)
        Me.BFecha_1.Name = "BFecha_1"
        Me.BFecha_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BFecha_1.Size = New System.Drawing.Size(33, 21)
        Me.BFecha_1.TabIndex = 6
        Me.BFecha_1.TabStop = False
        Me.BFecha_1.Text = "..."
        Me.BFecha_1.UseVisualStyleBackColor = False
        '
        'TFecha_1
        '
        Me.TFecha_1.AcceptsReturn = True
        Me.TFecha_1.BackColor = System.Drawing.SystemColors.Window
        Me.TFecha_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFecha_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFecha_1.Location = New System.Drawing.Point(64, 43)
        Me.TFecha_1.MaxLength = 0
        Me.TFecha_1.Name = "TFecha_1"
        Me.TFecha_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFecha_1.Size = New System.Drawing.Size(71, 20)
        Me.TFecha_1.TabIndex = 5
        '
        'BFecha_0
        '
        Me.BFecha_0.BackColor = System.Drawing.SystemColors.Control
        Me.BFecha_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.BFecha_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFecha_0.Location = New System.Drawing.Point(136, 21)
        Me.BFecha_0.Name = "BFecha_0"
        Me.BFecha_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BFecha_0.Size = New System.Drawing.Size(33, 21)
        Me.BFecha_0.TabIndex = 2
        Me.BFecha_0.TabStop = False
        Me.BFecha_0.Text = "..."
        Me.BFecha_0.UseVisualStyleBackColor = False
        '
        'TFecha_0
        '
        Me.TFecha_0.AcceptsReturn = True
        Me.TFecha_0.BackColor = System.Drawing.SystemColors.Window
        Me.TFecha_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFecha_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFecha_0.Location = New System.Drawing.Point(64, 22)
        Me.TFecha_0.MaxLength = 0
        Me.TFecha_0.Name = "TFecha_0"
        Me.TFecha_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFecha_0.Size = New System.Drawing.Size(71, 20)
        Me.TFecha_0.TabIndex = 1
        '
        'LFecha_1
        '
        Me.LFecha_1.BackColor = System.Drawing.SystemColors.Control
        Me.LFecha_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LFecha_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFecha_1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LFecha_1.Location = New System.Drawing.Point(173, 42)
        Me.LFecha_1.Name = "LFecha_1"
        Me.LFecha_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFecha_1.Size = New System.Drawing.Size(73, 21)
        Me.LFecha_1.TabIndex = 7
        '
        'LFecha_0
        '
        Me.LFecha_0.BackColor = System.Drawing.SystemColors.Control
        Me.LFecha_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LFecha_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFecha_0.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LFecha_0.Location = New System.Drawing.Point(173, 21)
        Me.LFecha_0.Name = "LFecha_0"
        Me.LFecha_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFecha_0.Size = New System.Drawing.Size(73, 21)
        Me.LFecha_0.TabIndex = 3
        '
        'L_L_1
        '
        Me.L_L_1.AutoSize = True
        Me.L_L_1.BackColor = System.Drawing.SystemColors.Control
        Me.L_L_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.L_L_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.L_L_1.Location = New System.Drawing.Point(5, 46)
        Me.L_L_1.Name = "L_L_1"
        Me.L_L_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L_L_1.Size = New System.Drawing.Size(44, 13)
        Me.L_L_1.TabIndex = 4
        Me.L_L_1.Text = "Entrega"
        '
        'L_L_0
        '
        Me.L_L_0.AutoSize = True
        Me.L_L_0.BackColor = System.Drawing.SystemColors.Control
        Me.L_L_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.L_L_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.L_L_0.Location = New System.Drawing.Point(5, 24)
        Me.L_L_0.Name = "L_L_0"
        Me.L_L_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L_L_0.Size = New System.Drawing.Size(40, 13)
        Me.L_L_0.TabIndex = 0
        Me.L_L_0.Text = "Pedido"
        '
        'GrDocumento
        '
        Me.GrDocumento.Controls.Add(Me.LCodPedidoOri)
        Me.GrDocumento.Controls.Add(Me.CoTipoExpedicion)
        Me.GrDocumento.Controls.Add(Me.Label9)
        Me.GrDocumento.Controls.Add(Me.LFacturado)
        Me.GrDocumento.Controls.Add(Me.TDelegacion)
        Me.GrDocumento.Controls.Add(Me.BEstado)
        Me.GrDocumento.Controls.Add(Me.CoPrioridad)
        Me.GrDocumento.Controls.Add(Me.LEstado)
        Me.GrDocumento.Controls.Add(Me.Label2)
        Me.GrDocumento.Controls.Add(Me.Label21)
        Me.GrDocumento.Controls.Add(Me.LCodDia)
        Me.GrDocumento.Controls.Add(Me.TRefTercero)
        Me.GrDocumento.Controls.Add(Me.L_L_20)
        Me.GrDocumento.Controls.Add(Me.TNumero)
        Me.GrDocumento.Controls.Add(Me.LNumero)
        Me.GrDocumento.Controls.Add(Me.TSerie)
        Me.GrDocumento.Controls.Add(Me.LCodPedido)
        Me.GrDocumento.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GrDocumento.Location = New System.Drawing.Point(6, 19)
        Me.GrDocumento.Name = "GrDocumento"
        Me.GrDocumento.Size = New System.Drawing.Size(183, 161)
        Me.GrDocumento.TabIndex = 0
        Me.GrDocumento.TabStop = False
        Me.GrDocumento.Text = "Documento"
        '
        'LCodPedidoOri
        '
        Me.LCodPedidoOri.AutoSize = True
        Me.LCodPedidoOri.ForeColor = System.Drawing.Color.Blue
        Me.LCodPedidoOri.Location = New System.Drawing.Point(7, 46)
        Me.LCodPedidoOri.Name = "LCodPedidoOri"
        Me.LCodPedidoOri.Size = New System.Drawing.Size(90, 13)
        Me.LCodPedidoOri.TabIndex = 61
        Me.LCodPedidoOri.Text = "Código de pedido"
        Me.ToolTip1.SetToolTip(Me.LCodPedidoOri, "Código del pedido original")
        '
        'CoTipoExpedicion
        '
        Me.CoTipoExpedicion.BackColor = System.Drawing.SystemColors.Window
        Me.CoTipoExpedicion.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoTipoExpedicion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoTipoExpedicion.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoTipoExpedicion.Location = New System.Drawing.Point(66, 11)
        Me.CoTipoExpedicion.Name = "CoTipoExpedicion"
        Me.CoTipoExpedicion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoTipoExpedicion.Size = New System.Drawing.Size(113, 21)
        Me.CoTipoExpedicion.TabIndex = 60
        Me.CoTipoExpedicion.TabStop = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(7, 15)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(63, 13)
        Me.Label9.TabIndex = 59
        Me.Label9.Text = "Tipo exped."
        '
        'LFacturado
        '
        Me.LFacturado.BackColor = System.Drawing.SystemColors.Control
        Me.LFacturado.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LFacturado.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFacturado.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LFacturado.ForeColor = System.Drawing.Color.Green
        Me.LFacturado.Location = New System.Drawing.Point(131, 136)
        Me.LFacturado.Name = "LFacturado"
        Me.LFacturado.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFacturado.Size = New System.Drawing.Size(48, 21)
        Me.LFacturado.TabIndex = 58
        Me.LFacturado.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TDelegacion
        '
        Me.TDelegacion.AcceptsReturn = True
        Me.TDelegacion.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TDelegacion.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDelegacion.Enabled = False
        Me.TDelegacion.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TDelegacion.ForeColor = System.Drawing.Color.Maroon
        Me.TDelegacion.Location = New System.Drawing.Point(25, 64)
        Me.TDelegacion.MaxLength = 0
        Me.TDelegacion.Name = "TDelegacion"
        Me.TDelegacion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TDelegacion.Size = New System.Drawing.Size(41, 21)
        Me.TDelegacion.TabIndex = 57
        Me.ToolTip1.SetToolTip(Me.TDelegacion, "Delegación")
        '
        'BEstado
        '
        Me.BEstado.BackColor = System.Drawing.SystemColors.Control
        Me.BEstado.Cursor = System.Windows.Forms.Cursors.Default
        Me.BEstado.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BEstado.Location = New System.Drawing.Point(119, 136)
        Me.BEstado.Name = "BEstado"
        Me.BEstado.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BEstado.Size = New System.Drawing.Size(33, 21)
        Me.BEstado.TabIndex = 6
        Me.BEstado.TabStop = False
        Me.BEstado.Text = "..."
        Me.BEstado.UseVisualStyleBackColor = False
        Me.BEstado.Visible = False
        '
        'CoPrioridad
        '
        Me.CoPrioridad.BackColor = System.Drawing.SystemColors.Window
        Me.CoPrioridad.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoPrioridad.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoPrioridad.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoPrioridad.Location = New System.Drawing.Point(66, 113)
        Me.CoPrioridad.Name = "CoPrioridad"
        Me.CoPrioridad.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoPrioridad.Size = New System.Drawing.Size(113, 21)
        Me.CoPrioridad.TabIndex = 14
        '
        'LEstado
        '
        Me.LEstado.BackColor = System.Drawing.SystemColors.Control
        Me.LEstado.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LEstado.Cursor = System.Windows.Forms.Cursors.Default
        Me.LEstado.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LEstado.Location = New System.Drawing.Point(66, 136)
        Me.LEstado.Name = "LEstado"
        Me.LEstado.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LEstado.Size = New System.Drawing.Size(50, 21)
        Me.LEstado.TabIndex = 5
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(7, 140)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(40, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Estado"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.SystemColors.Control
        Me.Label21.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Location = New System.Drawing.Point(7, 117)
        Me.Label21.Name = "Label21"
        Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label21.Size = New System.Drawing.Size(48, 13)
        Me.Label21.TabIndex = 7
        Me.Label21.Text = "Prioridad"
        '
        'LCodDia
        '
        Me.LCodDia.BackColor = System.Drawing.SystemColors.Control
        Me.LCodDia.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LCodDia.Cursor = System.Windows.Forms.Cursors.Default
        Me.LCodDia.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LCodDia.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LCodDia.Location = New System.Drawing.Point(113, 35)
        Me.LCodDia.Name = "LCodDia"
        Me.LCodDia.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LCodDia.Size = New System.Drawing.Size(66, 22)
        Me.LCodDia.TabIndex = 54
        Me.LCodDia.Text = "0"
        Me.LCodDia.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'TRefTercero
        '
        Me.TRefTercero.AcceptsReturn = True
        Me.TRefTercero.BackColor = System.Drawing.SystemColors.Window
        Me.TRefTercero.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TRefTercero.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TRefTercero.Location = New System.Drawing.Point(66, 92)
        Me.TRefTercero.MaxLength = 0
        Me.TRefTercero.Name = "TRefTercero"
        Me.TRefTercero.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TRefTercero.Size = New System.Drawing.Size(113, 20)
        Me.TRefTercero.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.TRefTercero, "Referencia del cliente")
        '
        'L_L_20
        '
        Me.L_L_20.AutoSize = True
        Me.L_L_20.BackColor = System.Drawing.SystemColors.Control
        Me.L_L_20.Cursor = System.Windows.Forms.Cursors.Default
        Me.L_L_20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.L_L_20.Location = New System.Drawing.Point(7, 95)
        Me.L_L_20.Name = "L_L_20"
        Me.L_L_20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L_L_20.Size = New System.Drawing.Size(59, 13)
        Me.L_L_20.TabIndex = 5
        Me.L_L_20.Text = "Referencia"
        '
        'TNumero
        '
        Me.TNumero.AcceptsReturn = True
        Me.TNumero.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TNumero.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TNumero.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TNumero.ForeColor = System.Drawing.Color.Maroon
        Me.TNumero.Location = New System.Drawing.Point(102, 64)
        Me.TNumero.MaxLength = 0
        Me.TNumero.Name = "TNumero"
        Me.TNumero.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TNumero.Size = New System.Drawing.Size(77, 21)
        Me.TNumero.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.TNumero, "Número de documento")
        '
        'LNumero
        '
        Me.LNumero.AutoSize = True
        Me.LNumero.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LNumero.Location = New System.Drawing.Point(7, 68)
        Me.LNumero.Name = "LNumero"
        Me.LNumero.Size = New System.Drawing.Size(19, 13)
        Me.LNumero.TabIndex = 3
        Me.LNumero.Text = "Nº"
        '
        'TSerie
        '
        Me.TSerie.AcceptsReturn = True
        Me.TSerie.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TSerie.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TSerie.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSerie.ForeColor = System.Drawing.Color.Maroon
        Me.TSerie.Location = New System.Drawing.Point(68, 64)
        Me.TSerie.MaxLength = 2
        Me.TSerie.Name = "TSerie"
        Me.TSerie.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TSerie.Size = New System.Drawing.Size(31, 21)
        Me.TSerie.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.TSerie, "Serie de documento")
        '
        'LCodPedido
        '
        Me.LCodPedido.AutoSize = True
        Me.LCodPedido.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LCodPedido.Location = New System.Drawing.Point(7, 34)
        Me.LCodPedido.Name = "LCodPedido"
        Me.LCodPedido.Size = New System.Drawing.Size(90, 13)
        Me.LCodPedido.TabIndex = 0
        Me.LCodPedido.Text = "Código de pedido"
        Me.ToolTip1.SetToolTip(Me.LCodPedido, "Código del pedido")
        '
        'TabC
        '
        Me.TabC.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabC.Controls.Add(Me.TabCabecera)
        Me.TabC.Controls.Add(Me.TabLineas)
        Me.TabC.Controls.Add(Me.TabResumen)
        Me.TabC.Controls.Add(Me.TabDetalle)
        Me.TabC.Controls.Add(Me.TabObservacion)
        Me.TabC.Controls.Add(Me.TabCalidad)
        Me.TabC.Controls.Add(Me.TabPagePedidoOriginal)
        Me.TabC.Controls.Add(Me.TabLog)
        Me.TabC.Location = New System.Drawing.Point(5, 221)
        Me.TabC.Name = "TabC"
        Me.TabC.SelectedIndex = 0
        Me.TabC.Size = New System.Drawing.Size(1005, 433)
        Me.TabC.TabIndex = 3
        '
        'TabCabecera
        '
        Me.TabCabecera.Controls.Add(Me.GroupBox7)
        Me.TabCabecera.Controls.Add(Me.GrAcceso)
        Me.TabCabecera.Controls.Add(Me.GrAlmacen)
        Me.TabCabecera.Controls.Add(Me.GrMarca)
        Me.TabCabecera.Controls.Add(Me.GrTrazabilidad)
        Me.TabCabecera.Controls.Add(Me.GrOtrosDatos)
        Me.TabCabecera.Controls.Add(Me.GrComercial)
        Me.TabCabecera.Controls.Add(Me.GrCondiciones)
        Me.TabCabecera.Location = New System.Drawing.Point(4, 22)
        Me.TabCabecera.Name = "TabCabecera"
        Me.TabCabecera.Padding = New System.Windows.Forms.Padding(3)
        Me.TabCabecera.Size = New System.Drawing.Size(997, 407)
        Me.TabCabecera.TabIndex = 3
        Me.TabCabecera.Text = "Cabecera"
        Me.TabCabecera.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.Label63)
        Me.GroupBox7.Controls.Add(Me.TPreparacionPrev)
        Me.GroupBox7.Controls.Add(Me.BPreparacionPrev)
        Me.GroupBox7.Controls.Add(Me.Label62)
        Me.GroupBox7.Controls.Add(Me.TCierrePrev)
        Me.GroupBox7.Controls.Add(Me.BCierrePrev)
        Me.GroupBox7.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GroupBox7.Location = New System.Drawing.Point(788, 11)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(186, 71)
        Me.GroupBox7.TabIndex = 28
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Fechaas previstas"
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.BackColor = System.Drawing.Color.Transparent
        Me.Label63.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label63.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label63.Location = New System.Drawing.Point(7, 44)
        Me.Label63.Name = "Label63"
        Me.Label63.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label63.Size = New System.Drawing.Size(62, 13)
        Me.Label63.TabIndex = 22
        Me.Label63.Text = "Fabricación"
        '
        'TPreparacionPrev
        '
        Me.TPreparacionPrev.AcceptsReturn = True
        Me.TPreparacionPrev.BackColor = System.Drawing.SystemColors.Window
        Me.TPreparacionPrev.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TPreparacionPrev.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TPreparacionPrev.Location = New System.Drawing.Point(72, 41)
        Me.TPreparacionPrev.MaxLength = 30
        Me.TPreparacionPrev.Name = "TPreparacionPrev"
        Me.TPreparacionPrev.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TPreparacionPrev.Size = New System.Drawing.Size(78, 20)
        Me.TPreparacionPrev.TabIndex = 23
        '
        'BPreparacionPrev
        '
        Me.BPreparacionPrev.BackColor = System.Drawing.SystemColors.Control
        Me.BPreparacionPrev.Cursor = System.Windows.Forms.Cursors.Default
        Me.BPreparacionPrev.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BPreparacionPrev.Location = New System.Drawing.Point(150, 40)
        Me.BPreparacionPrev.Name = "BPreparacionPrev"
        Me.BPreparacionPrev.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BPreparacionPrev.Size = New System.Drawing.Size(33, 21)
        Me.BPreparacionPrev.TabIndex = 24
        Me.BPreparacionPrev.Text = "..."
        Me.BPreparacionPrev.UseVisualStyleBackColor = False
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.BackColor = System.Drawing.Color.Transparent
        Me.Label62.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label62.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label62.Location = New System.Drawing.Point(7, 21)
        Me.Label62.Name = "Label62"
        Me.Label62.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label62.Size = New System.Drawing.Size(34, 13)
        Me.Label62.TabIndex = 19
        Me.Label62.Text = "Cierre"
        '
        'TCierrePrev
        '
        Me.TCierrePrev.AcceptsReturn = True
        Me.TCierrePrev.BackColor = System.Drawing.SystemColors.Window
        Me.TCierrePrev.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TCierrePrev.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TCierrePrev.Location = New System.Drawing.Point(72, 18)
        Me.TCierrePrev.MaxLength = 30
        Me.TCierrePrev.Name = "TCierrePrev"
        Me.TCierrePrev.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TCierrePrev.Size = New System.Drawing.Size(78, 20)
        Me.TCierrePrev.TabIndex = 20
        '
        'BCierrePrev
        '
        Me.BCierrePrev.BackColor = System.Drawing.SystemColors.Control
        Me.BCierrePrev.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCierrePrev.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCierrePrev.Location = New System.Drawing.Point(150, 17)
        Me.BCierrePrev.Name = "BCierrePrev"
        Me.BCierrePrev.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCierrePrev.Size = New System.Drawing.Size(33, 21)
        Me.BCierrePrev.TabIndex = 21
        Me.BCierrePrev.Text = "..."
        Me.BCierrePrev.UseVisualStyleBackColor = False
        '
        'GrAcceso
        '
        Me.GrAcceso.Controls.Add(Me.Label61)
        Me.GrAcceso.Controls.Add(Me.TIdAcceso)
        Me.GrAcceso.Controls.Add(Me.BIdAcceso)
        Me.GrAcceso.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GrAcceso.Location = New System.Drawing.Point(552, 266)
        Me.GrAcceso.Name = "GrAcceso"
        Me.GrAcceso.Size = New System.Drawing.Size(230, 58)
        Me.GrAcceso.TabIndex = 27
        Me.GrAcceso.TabStop = False
        Me.GrAcceso.Text = "Acceso"
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.BackColor = System.Drawing.Color.Transparent
        Me.Label61.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label61.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label61.Location = New System.Drawing.Point(9, 21)
        Me.Label61.Name = "Label61"
        Me.Label61.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label61.Size = New System.Drawing.Size(43, 13)
        Me.Label61.TabIndex = 19
        Me.Label61.Text = "Acceso"
        '
        'TIdAcceso
        '
        Me.TIdAcceso.AcceptsReturn = True
        Me.TIdAcceso.BackColor = System.Drawing.SystemColors.Window
        Me.TIdAcceso.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TIdAcceso.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TIdAcceso.Location = New System.Drawing.Point(105, 18)
        Me.TIdAcceso.MaxLength = 30
        Me.TIdAcceso.Name = "TIdAcceso"
        Me.TIdAcceso.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TIdAcceso.Size = New System.Drawing.Size(78, 20)
        Me.TIdAcceso.TabIndex = 20
        '
        'BIdAcceso
        '
        Me.BIdAcceso.BackColor = System.Drawing.SystemColors.Control
        Me.BIdAcceso.Cursor = System.Windows.Forms.Cursors.Default
        Me.BIdAcceso.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BIdAcceso.Location = New System.Drawing.Point(184, 17)
        Me.BIdAcceso.Name = "BIdAcceso"
        Me.BIdAcceso.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BIdAcceso.Size = New System.Drawing.Size(33, 21)
        Me.BIdAcceso.TabIndex = 21
        Me.BIdAcceso.Text = "..."
        Me.BIdAcceso.UseVisualStyleBackColor = False
        '
        'GrAlmacen
        '
        Me.GrAlmacen.Controls.Add(Me.SL_Almacen)
        Me.GrAlmacen.Controls.Add(Me.LAlmacen)
        Me.GrAlmacen.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GrAlmacen.Location = New System.Drawing.Point(301, 266)
        Me.GrAlmacen.Name = "GrAlmacen"
        Me.GrAlmacen.Size = New System.Drawing.Size(245, 58)
        Me.GrAlmacen.TabIndex = 26
        Me.GrAlmacen.TabStop = False
        Me.GrAlmacen.Text = "Almacén"
        '
        'SL_Almacen
        '
        Me.SL_Almacen.Location = New System.Drawing.Point(77, 24)
        Me.SL_Almacen.Name = "SL_Almacen"
        Me.SL_Almacen.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Clear)})
        Me.SL_Almacen.Properties.PopupView = Me.GridView2
        Me.SL_Almacen.Size = New System.Drawing.Size(161, 20)
        Me.SL_Almacen.TabIndex = 212
        Me.SL_Almacen.Tag = "TIPO_ARTICULO"
        '
        'GridView2
        '
        Me.GridView2.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView2.Name = "GridView2"
        Me.GridView2.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView2.OptionsView.ShowGroupPanel = False
        '
        'LAlmacen
        '
        Me.LAlmacen.AutoSize = True
        Me.LAlmacen.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LAlmacen.Location = New System.Drawing.Point(12, 27)
        Me.LAlmacen.Name = "LAlmacen"
        Me.LAlmacen.Size = New System.Drawing.Size(48, 13)
        Me.LAlmacen.TabIndex = 50
        Me.LAlmacen.Text = "Almacén"
        Me.LAlmacen.Visible = False
        '
        'GrMarca
        '
        Me.GrMarca.Controls.Add(Me.CoTipoMarca)
        Me.GrMarca.Controls.Add(Me.LTipoMarca)
        Me.GrMarca.Controls.Add(Me.ChMarca)
        Me.GrMarca.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GrMarca.Location = New System.Drawing.Point(301, 202)
        Me.GrMarca.Name = "GrMarca"
        Me.GrMarca.Size = New System.Drawing.Size(245, 58)
        Me.GrMarca.TabIndex = 25
        Me.GrMarca.TabStop = False
        Me.GrMarca.Text = "Marca"
        '
        'CoTipoMarca
        '
        Me.CoTipoMarca.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoTipoMarca.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CoTipoMarca.FormattingEnabled = True
        Me.CoTipoMarca.Location = New System.Drawing.Point(146, 20)
        Me.CoTipoMarca.Name = "CoTipoMarca"
        Me.CoTipoMarca.Size = New System.Drawing.Size(92, 21)
        Me.CoTipoMarca.TabIndex = 51
        Me.CoTipoMarca.Visible = False
        '
        'LTipoMarca
        '
        Me.LTipoMarca.AutoSize = True
        Me.LTipoMarca.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LTipoMarca.Location = New System.Drawing.Point(86, 23)
        Me.LTipoMarca.Name = "LTipoMarca"
        Me.LTipoMarca.Size = New System.Drawing.Size(60, 13)
        Me.LTipoMarca.TabIndex = 50
        Me.LTipoMarca.Text = "Tipo marca"
        Me.LTipoMarca.Visible = False
        '
        'ChMarca
        '
        Me.ChMarca.AutoSize = True
        Me.ChMarca.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChMarca.Location = New System.Drawing.Point(9, 22)
        Me.ChMarca.Name = "ChMarca"
        Me.ChMarca.Size = New System.Drawing.Size(68, 17)
        Me.ChMarca.TabIndex = 49
        Me.ChMarca.Text = "Marcado"
        Me.ChMarca.UseVisualStyleBackColor = True
        '
        'GrTrazabilidad
        '
        Me.GrTrazabilidad.Controls.Add(Me.Label26)
        Me.GrTrazabilidad.Controls.Add(Me.TLote)
        Me.GrTrazabilidad.Controls.Add(Me.BLote)
        Me.GrTrazabilidad.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GrTrazabilidad.Location = New System.Drawing.Point(552, 202)
        Me.GrTrazabilidad.Name = "GrTrazabilidad"
        Me.GrTrazabilidad.Size = New System.Drawing.Size(230, 58)
        Me.GrTrazabilidad.TabIndex = 13
        Me.GrTrazabilidad.TabStop = False
        Me.GrTrazabilidad.Text = "Trazabilidad"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label26.Location = New System.Drawing.Point(9, 21)
        Me.Label26.Name = "Label26"
        Me.Label26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label26.Size = New System.Drawing.Size(28, 13)
        Me.Label26.TabIndex = 19
        Me.Label26.Text = "Lote"
        '
        'TLote
        '
        Me.TLote.AcceptsReturn = True
        Me.TLote.BackColor = System.Drawing.SystemColors.Window
        Me.TLote.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TLote.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TLote.Location = New System.Drawing.Point(105, 18)
        Me.TLote.MaxLength = 30
        Me.TLote.Name = "TLote"
        Me.TLote.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TLote.Size = New System.Drawing.Size(78, 20)
        Me.TLote.TabIndex = 20
        '
        'BLote
        '
        Me.BLote.BackColor = System.Drawing.SystemColors.Control
        Me.BLote.Cursor = System.Windows.Forms.Cursors.Default
        Me.BLote.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BLote.Location = New System.Drawing.Point(184, 17)
        Me.BLote.Name = "BLote"
        Me.BLote.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BLote.Size = New System.Drawing.Size(33, 21)
        Me.BLote.TabIndex = 21
        Me.BLote.Text = "..."
        Me.BLote.UseVisualStyleBackColor = False
        '
        'GrOtrosDatos
        '
        Me.GrOtrosDatos.Controls.Add(Me.ChControlEnvases)
        Me.GrOtrosDatos.Controls.Add(Me.CoTipoAlb)
        Me.GrOtrosDatos.Controls.Add(Me.Label56)
        Me.GrOtrosDatos.Controls.Add(Me.LImportePuntoVerde)
        Me.GrOtrosDatos.Controls.Add(Me.Label44)
        Me.GrOtrosDatos.Controls.Add(Me.TRefArreglo)
        Me.GrOtrosDatos.Controls.Add(Me.Label37)
        Me.GrOtrosDatos.Controls.Add(Me.TRestitucion)
        Me.GrOtrosDatos.Controls.Add(Me.ChRestitucion)
        Me.GrOtrosDatos.Controls.Add(Me.LRectificativo)
        Me.GrOtrosDatos.Controls.Add(Me.ChRectificativo)
        Me.GrOtrosDatos.Controls.Add(Me.Label24)
        Me.GrOtrosDatos.Controls.Add(Me.TPack)
        Me.GrOtrosDatos.Controls.Add(Me.BPack)
        Me.GrOtrosDatos.Controls.Add(Me.Label27)
        Me.GrOtrosDatos.Controls.Add(Me.TAduana)
        Me.GrOtrosDatos.Controls.Add(Me.BAduana)
        Me.GrOtrosDatos.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GrOtrosDatos.Location = New System.Drawing.Point(552, 6)
        Me.GrOtrosDatos.Name = "GrOtrosDatos"
        Me.GrOtrosDatos.Size = New System.Drawing.Size(230, 192)
        Me.GrOtrosDatos.TabIndex = 12
        Me.GrOtrosDatos.TabStop = False
        Me.GrOtrosDatos.Text = "Otros datos"
        '
        'ChControlEnvases
        '
        Me.ChControlEnvases.AutoSize = True
        Me.ChControlEnvases.BackColor = System.Drawing.Color.Transparent
        Me.ChControlEnvases.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChControlEnvases.Enabled = False
        Me.ChControlEnvases.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChControlEnvases.Location = New System.Drawing.Point(14, 171)
        Me.ChControlEnvases.Name = "ChControlEnvases"
        Me.ChControlEnvases.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChControlEnvases.Size = New System.Drawing.Size(117, 17)
        Me.ChControlEnvases.TabIndex = 133
        Me.ChControlEnvases.Text = "Control de envases"
        Me.ChControlEnvases.UseVisualStyleBackColor = False
        '
        'CoTipoAlb
        '
        Me.CoTipoAlb.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoTipoAlb.FormattingEnabled = True
        Me.CoTipoAlb.Location = New System.Drawing.Point(106, 144)
        Me.CoTipoAlb.Name = "CoTipoAlb"
        Me.CoTipoAlb.Size = New System.Drawing.Size(112, 21)
        Me.CoTipoAlb.TabIndex = 132
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(11, 147)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(28, 13)
        Me.Label56.TabIndex = 131
        Me.Label56.Text = "Tipo"
        '
        'LImportePuntoVerde
        '
        Me.LImportePuntoVerde.BackColor = System.Drawing.SystemColors.Control
        Me.LImportePuntoVerde.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LImportePuntoVerde.Cursor = System.Windows.Forms.Cursors.Default
        Me.LImportePuntoVerde.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LImportePuntoVerde.Location = New System.Drawing.Point(106, 120)
        Me.LImportePuntoVerde.Name = "LImportePuntoVerde"
        Me.LImportePuntoVerde.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LImportePuntoVerde.Size = New System.Drawing.Size(112, 21)
        Me.LImportePuntoVerde.TabIndex = 130
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.BackColor = System.Drawing.Color.Transparent
        Me.Label44.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label44.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label44.Location = New System.Drawing.Point(11, 124)
        Me.Label44.Name = "Label44"
        Me.Label44.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label44.Size = New System.Drawing.Size(84, 13)
        Me.Label44.TabIndex = 129
        Me.Label44.Text = "Importe p. verde"
        '
        'TRefArreglo
        '
        Me.TRefArreglo.AcceptsReturn = True
        Me.TRefArreglo.BackColor = System.Drawing.SystemColors.Window
        Me.TRefArreglo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TRefArreglo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TRefArreglo.Location = New System.Drawing.Point(106, 33)
        Me.TRefArreglo.MaxLength = 30
        Me.TRefArreglo.Name = "TRefArreglo"
        Me.TRefArreglo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TRefArreglo.Size = New System.Drawing.Size(112, 20)
        Me.TRefArreglo.TabIndex = 128
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.BackColor = System.Drawing.Color.Transparent
        Me.Label37.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label37.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label37.Location = New System.Drawing.Point(11, 36)
        Me.Label37.Name = "Label37"
        Me.Label37.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label37.Size = New System.Drawing.Size(49, 13)
        Me.Label37.TabIndex = 127
        Me.Label37.Text = "Corrige a"
        '
        'TRestitucion
        '
        Me.TRestitucion.AcceptsReturn = True
        Me.TRestitucion.BackColor = System.Drawing.SystemColors.Window
        Me.TRestitucion.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TRestitucion.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TRestitucion.Location = New System.Drawing.Point(106, 98)
        Me.TRestitucion.MaxLength = 30
        Me.TRestitucion.Name = "TRestitucion"
        Me.TRestitucion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TRestitucion.Size = New System.Drawing.Size(112, 20)
        Me.TRestitucion.TabIndex = 126
        '
        'ChRestitucion
        '
        Me.ChRestitucion.AutoSize = True
        Me.ChRestitucion.BackColor = System.Drawing.Color.Transparent
        Me.ChRestitucion.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChRestitucion.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChRestitucion.Location = New System.Drawing.Point(14, 100)
        Me.ChRestitucion.Name = "ChRestitucion"
        Me.ChRestitucion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChRestitucion.Size = New System.Drawing.Size(79, 17)
        Me.ChRestitucion.TabIndex = 125
        Me.ChRestitucion.Text = "Restitución"
        Me.ChRestitucion.UseVisualStyleBackColor = False
        '
        'LRectificativo
        '
        Me.LRectificativo.AutoSize = True
        Me.LRectificativo.BackColor = System.Drawing.Color.Transparent
        Me.LRectificativo.Cursor = System.Windows.Forms.Cursors.Default
        Me.LRectificativo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LRectificativo.Location = New System.Drawing.Point(126, 17)
        Me.LRectificativo.Name = "LRectificativo"
        Me.LRectificativo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LRectificativo.Size = New System.Drawing.Size(13, 13)
        Me.LRectificativo.TabIndex = 124
        Me.LRectificativo.Text = ".."
        '
        'ChRectificativo
        '
        Me.ChRectificativo.AutoSize = True
        Me.ChRectificativo.BackColor = System.Drawing.Color.Transparent
        Me.ChRectificativo.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChRectificativo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChRectificativo.Location = New System.Drawing.Point(14, 16)
        Me.ChRectificativo.Name = "ChRectificativo"
        Me.ChRectificativo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChRectificativo.Size = New System.Drawing.Size(95, 17)
        Me.ChRectificativo.TabIndex = 123
        Me.ChRectificativo.Text = "Es rectificativo"
        Me.ChRectificativo.UseVisualStyleBackColor = False
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label24.Location = New System.Drawing.Point(11, 80)
        Me.Label24.Name = "Label24"
        Me.Label24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label24.Size = New System.Drawing.Size(32, 13)
        Me.Label24.TabIndex = 28
        Me.Label24.Text = "Pack"
        '
        'TPack
        '
        Me.TPack.AcceptsReturn = True
        Me.TPack.BackColor = System.Drawing.SystemColors.Window
        Me.TPack.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TPack.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TPack.Location = New System.Drawing.Point(106, 77)
        Me.TPack.MaxLength = 30
        Me.TPack.Name = "TPack"
        Me.TPack.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TPack.Size = New System.Drawing.Size(78, 20)
        Me.TPack.TabIndex = 29
        '
        'BPack
        '
        Me.BPack.BackColor = System.Drawing.SystemColors.Control
        Me.BPack.Cursor = System.Windows.Forms.Cursors.Default
        Me.BPack.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BPack.Location = New System.Drawing.Point(185, 76)
        Me.BPack.Name = "BPack"
        Me.BPack.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BPack.Size = New System.Drawing.Size(33, 21)
        Me.BPack.TabIndex = 30
        Me.BPack.Text = "..."
        Me.BPack.UseVisualStyleBackColor = False
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label27.Location = New System.Drawing.Point(11, 59)
        Me.Label27.Name = "Label27"
        Me.Label27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label27.Size = New System.Drawing.Size(44, 13)
        Me.Label27.TabIndex = 19
        Me.Label27.Text = "Aduana"
        '
        'TAduana
        '
        Me.TAduana.AcceptsReturn = True
        Me.TAduana.BackColor = System.Drawing.SystemColors.Window
        Me.TAduana.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TAduana.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TAduana.Location = New System.Drawing.Point(106, 56)
        Me.TAduana.MaxLength = 30
        Me.TAduana.Name = "TAduana"
        Me.TAduana.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TAduana.Size = New System.Drawing.Size(78, 20)
        Me.TAduana.TabIndex = 20
        '
        'BAduana
        '
        Me.BAduana.BackColor = System.Drawing.SystemColors.Control
        Me.BAduana.Cursor = System.Windows.Forms.Cursors.Default
        Me.BAduana.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BAduana.Location = New System.Drawing.Point(185, 55)
        Me.BAduana.Name = "BAduana"
        Me.BAduana.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BAduana.Size = New System.Drawing.Size(33, 21)
        Me.BAduana.TabIndex = 21
        Me.BAduana.Text = "..."
        Me.BAduana.UseVisualStyleBackColor = False
        '
        'GrComercial
        '
        Me.GrComercial.Controls.Add(Me.Label20)
        Me.GrComercial.Controls.Add(Me.TVehiculo)
        Me.GrComercial.Controls.Add(Me.BVehiculo)
        Me.GrComercial.Controls.Add(Me.Label19)
        Me.GrComercial.Controls.Add(Me.TComercialInterno)
        Me.GrComercial.Controls.Add(Me.BComercialInterno)
        Me.GrComercial.Controls.Add(Me.Label18)
        Me.GrComercial.Controls.Add(Me.TAgente3)
        Me.GrComercial.Controls.Add(Me.BAgente3)
        Me.GrComercial.Controls.Add(Me.Label16)
        Me.GrComercial.Controls.Add(Me.TAgente2)
        Me.GrComercial.Controls.Add(Me.BAgente2)
        Me.GrComercial.Controls.Add(Me.Label14)
        Me.GrComercial.Controls.Add(Me.TRepartidor)
        Me.GrComercial.Controls.Add(Me.BRepartidor)
        Me.GrComercial.Controls.Add(Me.Label13)
        Me.GrComercial.Controls.Add(Me.TRuta)
        Me.GrComercial.Controls.Add(Me.BRuta)
        Me.GrComercial.Controls.Add(Me.Label6)
        Me.GrComercial.Controls.Add(Me.TAgente)
        Me.GrComercial.Controls.Add(Me.BAgente)
        Me.GrComercial.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GrComercial.Location = New System.Drawing.Point(301, 6)
        Me.GrComercial.Name = "GrComercial"
        Me.GrComercial.Size = New System.Drawing.Size(245, 192)
        Me.GrComercial.TabIndex = 11
        Me.GrComercial.TabStop = False
        Me.GrComercial.Text = "Comercial - Repartidor"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(10, 159)
        Me.Label20.Name = "Label20"
        Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label20.Size = New System.Drawing.Size(50, 13)
        Me.Label20.TabIndex = 37
        Me.Label20.Text = "Vehículo"
        '
        'TVehiculo
        '
        Me.TVehiculo.AcceptsReturn = True
        Me.TVehiculo.BackColor = System.Drawing.SystemColors.Window
        Me.TVehiculo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TVehiculo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TVehiculo.Location = New System.Drawing.Point(105, 156)
        Me.TVehiculo.MaxLength = 30
        Me.TVehiculo.Name = "TVehiculo"
        Me.TVehiculo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TVehiculo.Size = New System.Drawing.Size(78, 20)
        Me.TVehiculo.TabIndex = 38
        '
        'BVehiculo
        '
        Me.BVehiculo.BackColor = System.Drawing.SystemColors.Control
        Me.BVehiculo.Cursor = System.Windows.Forms.Cursors.Default
        Me.BVehiculo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BVehiculo.Location = New System.Drawing.Point(184, 155)
        Me.BVehiculo.Name = "BVehiculo"
        Me.BVehiculo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BVehiculo.Size = New System.Drawing.Size(33, 21)
        Me.BVehiculo.TabIndex = 39
        Me.BVehiculo.Text = "..."
        Me.BVehiculo.UseVisualStyleBackColor = False
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(10, 88)
        Me.Label19.Name = "Label19"
    End Sub
End Class
