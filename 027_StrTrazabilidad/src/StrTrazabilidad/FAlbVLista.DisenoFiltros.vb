Namespace StrTrazabilidad
Partial Public Class FAlbVLista

	Inherits System.Windows.Forms.Form

	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponentPart2()

		GrFacturas.Controls.Add(CoFacturados)
		GrFacturas.Controls.Add(LFacturados)
		GrFacturas.Controls.Add(L_L_14)
		GrFacturas.ForeColor = System.Drawing.SystemColors.Highlight
		GrFacturas.Location = New System.Drawing.Point(351, 155)
		GrFacturas.Name = "GrFacturas"
		GrFacturas.Size = New System.Drawing.Size(417, 65)
		GrFacturas.TabIndex = 13
		GrFacturas.TabStop = False
		GrFacturas.Text = "Facturación"
		'LNumDefinitivoFra
		LNumDefinitivoFra.AutoSize = True
		LNumDefinitivoFra.BackColor = System.Drawing.Color.Transparent
		LNumDefinitivoFra.Cursor = System.Windows.Forms.Cursors.Default
		LNumDefinitivoFra.ForeColor = System.Drawing.SystemColors.ControlText
		LNumDefinitivoFra.Location = New System.Drawing.Point(242, 20)
		LNumDefinitivoFra.Name = "LNumDefinitivoFra"
		LNumDefinitivoFra.RightToLeft = System.Windows.Forms.RightToLeft.No
		LNumDefinitivoFra.Size = New System.Drawing.Size(66, 13)
		LNumDefinitivoFra.TabIndex = 7
		LNumDefinitivoFra.Text = "Nº definitivo"
		'TNumDefinitivoFra
		TNumDefinitivoFra.AcceptsReturn = True
		TNumDefinitivoFra.BackColor = System.Drawing.SystemColors.Window
		TNumDefinitivoFra.Cursor = System.Windows.Forms.Cursors.IBeam
		TNumDefinitivoFra.ForeColor = System.Drawing.SystemColors.WindowText
		TNumDefinitivoFra.Location = New System.Drawing.Point(326, 17)
		TNumDefinitivoFra.MaxLength = 0
		TNumDefinitivoFra.Name = "TNumDefinitivoFra"
		TNumDefinitivoFra.RightToLeft = System.Windows.Forms.RightToLeft.No
		TNumDefinitivoFra.Size = New System.Drawing.Size(82, 21)
		TNumDefinitivoFra.TabIndex = 8
		ToolTip1.SetToolTip(TNumDefinitivoFra, "Serie de la factura")
		'LSerieFra
		LSerieFra.AutoSize = True
		LSerieFra.BackColor = System.Drawing.Color.Transparent
		LSerieFra.Cursor = System.Windows.Forms.Cursors.Default
		LSerieFra.ForeColor = System.Drawing.SystemColors.ControlText
		LSerieFra.Location = New System.Drawing.Point(167, 20)
		LSerieFra.Name = "LSerieFra"
		LSerieFra.RightToLeft = System.Windows.Forms.RightToLeft.No
		LSerieFra.Size = New System.Drawing.Size(31, 13)
		LSerieFra.TabIndex = 0
		LSerieFra.Text = "Serie"
		'LCodFra
		LCodFra.AutoSize = True
		LCodFra.BackColor = System.Drawing.Color.Transparent
		LCodFra.Cursor = System.Windows.Forms.Cursors.Default
		LCodFra.ForeColor = System.Drawing.SystemColors.ControlText
		LCodFra.Location = New System.Drawing.Point(6, 42)
		LCodFra.Name = "LCodFra"
		LCodFra.RightToLeft = System.Windows.Forms.RightToLeft.No
		LCodFra.Size = New System.Drawing.Size(63, 13)
		LCodFra.TabIndex = 2
		LCodFra.Text = "Código FRA"
		'TTipFac
		TTipFac.AcceptsReturn = True
		TTipFac.BackColor = System.Drawing.SystemColors.Window
		TTipFac.Cursor = System.Windows.Forms.Cursors.IBeam
		TTipFac.ForeColor = System.Drawing.SystemColors.WindowText
		TTipFac.Location = New System.Drawing.Point(326, 39)
		TTipFac.MaxLength = 0
		TTipFac.Name = "TTipFac"
		TTipFac.RightToLeft = System.Windows.Forms.RightToLeft.No
		TTipFac.Size = New System.Drawing.Size(51, 21)
		TTipFac.TabIndex = 20
		'BTipFac
		BTipFac.BackColor = System.Drawing.SystemColors.Control
		BTipFac.Cursor = System.Windows.Forms.Cursors.Default
		BTipFac.ForeColor = System.Drawing.SystemColors.ControlText
		BTipFac.Location = New System.Drawing.Point(377, 38)
		BTipFac.Name = "BTipFac"
		BTipFac.RightToLeft = System.Windows.Forms.RightToLeft.No
		BTipFac.Size = New System.Drawing.Size(33, 22)
		BTipFac.TabIndex = 21
		BTipFac.Text = "..."
		BTipFac.UseVisualStyleBackColor = False
		'TSerieFra
		TSerieFra.AcceptsReturn = True
		TSerieFra.BackColor = System.Drawing.SystemColors.Window
		TSerieFra.Cursor = System.Windows.Forms.Cursors.IBeam
		TSerieFra.ForeColor = System.Drawing.SystemColors.WindowText
		TSerieFra.Location = New System.Drawing.Point(199, 17)
		TSerieFra.MaxLength = 0
		TSerieFra.Name = "TSerieFra"
		TSerieFra.RightToLeft = System.Windows.Forms.RightToLeft.No
		TSerieFra.Size = New System.Drawing.Size(38, 21)
		TSerieFra.TabIndex = 1
		ToolTip1.SetToolTip(TSerieFra, "Serie de la factura")
		'TFactura
		TFactura.AcceptsReturn = True
		TFactura.BackColor = System.Drawing.SystemColors.Window
		TFactura.Cursor = System.Windows.Forms.Cursors.IBeam
		TFactura.ForeColor = System.Drawing.SystemColors.WindowText
		TFactura.Location = New System.Drawing.Point(72, 39)
		TFactura.MaxLength = 0
		TFactura.Name = "TFactura"
		TFactura.RightToLeft = System.Windows.Forms.RightToLeft.No
		TFactura.Size = New System.Drawing.Size(165, 21)
		TFactura.TabIndex = 4
		ToolTip1.SetToolTip(TFactura, "Código factura o número definitivo" & vbCrLf & "Empresa.Delegación.Ejercicio.Seri" & "e.Numero")
		'L_L_14
		L_L_14.AutoSize = True
		L_L_14.BackColor = System.Drawing.Color.Transparent
		L_L_14.Cursor = System.Windows.Forms.Cursors.Default
		L_L_14.ForeColor = System.Drawing.SystemColors.ControlText
		L_L_14.Location = New System.Drawing.Point(242, 42)
		L_L_14.Name = "L_L_14"
		L_L_14.RightToLeft = System.Windows.Forms.RightToLeft.No
		L_L_14.Size = New System.Drawing.Size(84, 13)
		L_L_14.TabIndex = 19
		L_L_14.Text = "Tipo facturación"
		'GroupBox4
		GroupBox4.Controls.Add(TComercialInt)
		GroupBox4.Controls.Add(BComercialInt)
		GroupBox4.Controls.Add(TAgente3)
		GroupBox4.Controls.Add(L_L_20)
		GroupBox4.Controls.Add(BAgente3)
		GroupBox4.Controls.Add(TAgente2)
		GroupBox4.Controls.Add(L_L_17)
		GroupBox4.Controls.Add(BAgente2)
		GroupBox4.Controls.Add(L_L_18)
		GroupBox4.ForeColor = System.Drawing.SystemColors.Highlight
		GroupBox4.Location = New System.Drawing.Point(572, 77)
		GroupBox4.Name = "GroupBox4"
		GroupBox4.Size = New System.Drawing.Size(185, 87)
		GroupBox4.TabIndex = 9
		GroupBox4.TabStop = False
		GroupBox4.Text = "Otros representantes"
		'TComercialInt
		TComercialInt.AcceptsReturn = True
		TComercialInt.BackColor = System.Drawing.SystemColors.Window
		TComercialInt.Cursor = System.Windows.Forms.Cursors.IBeam
		TComercialInt.ForeColor = System.Drawing.SystemColors.WindowText
		TComercialInt.Location = New System.Drawing.Point(69, 61)
		TComercialInt.MaxLength = 0
		TComercialInt.Name = "TComercialInt"
		TComercialInt.RightToLeft = System.Windows.Forms.RightToLeft.No
		TComercialInt.Size = New System.Drawing.Size(75, 21)
		TComercialInt.TabIndex = 10
		'BComercialInt
		BComercialInt.BackColor = System.Drawing.SystemColors.Control
		BComercialInt.Cursor = System.Windows.Forms.Cursors.Default
		BComercialInt.ForeColor = System.Drawing.SystemColors.ControlText
		BComercialInt.Location = New System.Drawing.Point(146, 61)
		BComercialInt.Name = "BComercialInt"
		BComercialInt.RightToLeft = System.Windows.Forms.RightToLeft.No
		BComercialInt.Size = New System.Drawing.Size(33, 21)
		BComercialInt.TabIndex = 11
		BComercialInt.Text = "..."
		BComercialInt.UseVisualStyleBackColor = False
		'TAgente3
		TAgente3.AcceptsReturn = True
		TAgente3.BackColor = System.Drawing.SystemColors.Window
		TAgente3.Cursor = System.Windows.Forms.Cursors.IBeam
		TAgente3.ForeColor = System.Drawing.SystemColors.WindowText
		TAgente3.Location = New System.Drawing.Point(69, 40)
		TAgente3.MaxLength = 0
		TAgente3.Name = "TAgente3"
		TAgente3.RightToLeft = System.Windows.Forms.RightToLeft.No
		TAgente3.Size = New System.Drawing.Size(75, 21)
		TAgente3.TabIndex = 7
		'L_L_20
		L_L_20.AutoSize = True
		L_L_20.BackColor = System.Drawing.Color.Transparent
		L_L_20.Cursor = System.Windows.Forms.Cursors.Default
		L_L_20.ForeColor = System.Drawing.SystemColors.ControlText
		L_L_20.Location = New System.Drawing.Point(4, 64)
		L_L_20.Name = "L_L_20"
		L_L_20.RightToLeft = System.Windows.Forms.RightToLeft.No
		L_L_20.Size = New System.Drawing.Size(69, 13)
		L_L_20.TabIndex = 9
		L_L_20.Text = "Com. interno"
		'BAgente3
		BAgente3.BackColor = System.Drawing.SystemColors.Control
		BAgente3.Cursor = System.Windows.Forms.Cursors.Default
		BAgente3.ForeColor = System.Drawing.SystemColors.ControlText
		BAgente3.Location = New System.Drawing.Point(146, 40)
		BAgente3.Name = "BAgente3"
		BAgente3.RightToLeft = System.Windows.Forms.RightToLeft.No
		BAgente3.Size = New System.Drawing.Size(33, 21)
		BAgente3.TabIndex = 8
		BAgente3.Text = "..."
		BAgente3.UseVisualStyleBackColor = False
		'TAgente2
		TAgente2.AcceptsReturn = True
		TAgente2.BackColor = System.Drawing.SystemColors.Window
		TAgente2.Cursor = System.Windows.Forms.Cursors.IBeam
		TAgente2.ForeColor = System.Drawing.SystemColors.WindowText
		TAgente2.Location = New System.Drawing.Point(69, 19)
		TAgente2.MaxLength = 0
		TAgente2.Name = "TAgente2"
		TAgente2.RightToLeft = System.Windows.Forms.RightToLeft.No
		TAgente2.Size = New System.Drawing.Size(75, 21)
		TAgente2.TabIndex = 4
		'L_L_17
		L_L_17.AutoSize = True
		L_L_17.BackColor = System.Drawing.Color.Transparent
		L_L_17.Cursor = System.Windows.Forms.Cursors.Default
		L_L_17.ForeColor = System.Drawing.SystemColors.ControlText
		L_L_17.Location = New System.Drawing.Point(5, 23)
		L_L_17.Name = "L_L_17"
		L_L_17.RightToLeft = System.Windows.Forms.RightToLeft.No
		L_L_17.Size = New System.Drawing.Size(48, 13)
		L_L_17.TabIndex = 3
		L_L_17.Text = "Agente2"
		'BAgente2
		BAgente2.BackColor = System.Drawing.SystemColors.Control
		BAgente2.Cursor = System.Windows.Forms.Cursors.Default
		BAgente2.ForeColor = System.Drawing.SystemColors.ControlText
		BAgente2.Location = New System.Drawing.Point(146, 19)
		BAgente2.Name = "BAgente2"
		BAgente2.RightToLeft = System.Windows.Forms.RightToLeft.No
		BAgente2.Size = New System.Drawing.Size(33, 21)
		BAgente2.TabIndex = 5
		BAgente2.Text = "..."
		BAgente2.UseVisualStyleBackColor = False
		'L_L_18
		L_L_18.AutoSize = True
		L_L_18.BackColor = System.Drawing.Color.Transparent
		L_L_18.Cursor = System.Windows.Forms.Cursors.Default
		L_L_18.ForeColor = System.Drawing.SystemColors.ControlText
		L_L_18.Location = New System.Drawing.Point(5, 44)
		L_L_18.Name = "L_L_18"
		L_L_18.RightToLeft = System.Windows.Forms.RightToLeft.No
		L_L_18.Size = New System.Drawing.Size(48, 13)
		L_L_18.TabIndex = 6
		L_L_18.Text = "Agente3"
		'TAgente
		TAgente.AcceptsReturn = True
		TAgente.BackColor = System.Drawing.SystemColors.Window
		TAgente.Cursor = System.Windows.Forms.Cursors.IBeam
		TAgente.ForeColor = System.Drawing.SystemColors.WindowText
		TAgente.Location = New System.Drawing.Point(50, 103)
		TAgente.MaxLength = 0
		TAgente.Name = "TAgente"
		TAgente.RightToLeft = System.Windows.Forms.RightToLeft.No
		TAgente.Size = New System.Drawing.Size(43, 21)
		TAgente.TabIndex = 1
		'L_L_9
		L_L_9.AutoSize = True
		L_L_9.BackColor = System.Drawing.Color.Transparent
		L_L_9.Cursor = System.Windows.Forms.Cursors.Default
		L_L_9.ForeColor = System.Drawing.SystemColors.ControlText
		L_L_9.Location = New System.Drawing.Point(6, 107)
		L_L_9.Name = "L_L_9"
		L_L_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		L_L_9.Size = New System.Drawing.Size(42, 13)
		L_L_9.TabIndex = 0
		L_L_9.Text = "Agente"
		'BAgente
		BAgente.BackColor = System.Drawing.SystemColors.Control
		BAgente.Cursor = System.Windows.Forms.Cursors.Default
		BAgente.ForeColor = System.Drawing.SystemColors.ControlText
		BAgente.Location = New System.Drawing.Point(93, 103)
		BAgente.Name = "BAgente"
		BAgente.RightToLeft = System.Windows.Forms.RightToLeft.No
		BAgente.Size = New System.Drawing.Size(33, 21)
		BAgente.TabIndex = 2
		BAgente.Text = "..."
		BAgente.UseVisualStyleBackColor = False
		'GroupBox3
		GroupBox3.Controls.Add(CoFiltroTerceros)
		GroupBox3.Controls.Add(Label25)
		GroupBox3.Controls.Add(TRutas)
		GroupBox3.Controls.Add(BRutas)
		GroupBox3.Controls.Add(L_L_3)
		GroupBox3.Controls.Add(TRepart)
		GroupBox3.Controls.Add(L_L_4)
		GroupBox3.Controls.Add(TAgente)
		GroupBox3.Controls.Add(BRepart)
		GroupBox3.Controls.Add(L_L_9)
		GroupBox3.Controls.Add(TCodCadena)
		GroupBox3.Controls.Add(TCodCanal)
		GroupBox3.Controls.Add(Label19)
		GroupBox3.Controls.Add(BAgente)
		GroupBox3.Controls.Add(Label18)
		GroupBox3.Controls.Add(TTipo)
		GroupBox3.Controls.Add(L_L_5)
		GroupBox3.Controls.Add(BTipo)
		GroupBox3.Controls.Add(BTerceroInterno)
		GroupBox3.Controls.Add(L_L_22)
		GroupBox3.Controls.Add(CoEstado)
		GroupBox3.Controls.Add(TTerceroInterno)
		GroupBox3.Controls.Add(LTipo)
		GroupBox3.Controls.Add(L_L_21)
		GroupBox3.Controls.Add(TCliente)
		GroupBox3.Controls.Add(L_L_1)
		GroupBox3.Controls.Add(BCliente)
		GroupBox3.Controls.Add(TCentro)
		GroupBox3.Controls.Add(L_L_2)
		GroupBox3.Controls.Add(BCentro)
		GroupBox3.Controls.Add(L_L_16)
		GroupBox3.Controls.Add(Label17)
		GroupBox3.ForeColor = System.Drawing.SystemColors.Highlight
		GroupBox3.Location = New System.Drawing.Point(351, 3)
		GroupBox3.Name = "GroupBox3"
		GroupBox3.Size = New System.Drawing.Size(417, 151)
		GroupBox3.TabIndex = 8
		GroupBox3.TabStop = False
		GroupBox3.Text = "Datos relacionados con el CLIENTE"
		'CoFiltroTerceros
		CoFiltroTerceros.BackColor = System.Drawing.SystemColors.Window
		CoFiltroTerceros.Cursor = System.Windows.Forms.Cursors.Default
		CoFiltroTerceros.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		CoFiltroTerceros.DropDownWidth = 300
		CoFiltroTerceros.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		CoFiltroTerceros.ForeColor = System.Drawing.SystemColors.WindowText
		CoFiltroTerceros.Location = New System.Drawing.Point(299, 82)
		CoFiltroTerceros.Name = "CoFiltroTerceros"
		CoFiltroTerceros.RightToLeft = System.Windows.Forms.RightToLeft.No
		CoFiltroTerceros.Size = New System.Drawing.Size(108, 21)
		CoFiltroTerceros.TabIndex = 145
		'Label25
		Label25.AutoSize = True
		Label25.BackColor = System.Drawing.Color.Transparent
		Label25.Cursor = System.Windows.Forms.Cursors.Default
		Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Label25.ForeColor = System.Drawing.SystemColors.ControlText
		Label25.Location = New System.Drawing.Point(212, 85)
		Label25.Name = "Label25"
		Label25.RightToLeft = System.Windows.Forms.RightToLeft.No
		Label25.Size = New System.Drawing.Size(68, 13)
		Label25.TabIndex = 144
		Label25.Text = "Filtros cliente"
		ToolTip1.SetToolTip(Label25, "Otros filtros del cliente")
		'TCodCadena
		TCodCadena.AcceptsReturn = True
		TCodCadena.BackColor = System.Drawing.SystemColors.Window
		TCodCadena.Cursor = System.Windows.Forms.Cursors.IBeam
		TCodCadena.ForeColor = System.Drawing.SystemColors.WindowText
		TCodCadena.Location = New System.Drawing.Point(50, 82)
		TCodCadena.MaxLength = 0
		TCodCadena.Name = "TCodCadena"
		TCodCadena.RightToLeft = System.Windows.Forms.RightToLeft.No
		TCodCadena.Size = New System.Drawing.Size(75, 21)
		TCodCadena.TabIndex = 16
		'TCodCanal
		TCodCanal.AcceptsReturn = True
		TCodCanal.BackColor = System.Drawing.SystemColors.Window
		TCodCanal.Cursor = System.Windows.Forms.Cursors.IBeam
		TCodCanal.ForeColor = System.Drawing.SystemColors.WindowText
		TCodCanal.Location = New System.Drawing.Point(160, 82)
		TCodCanal.MaxLength = 0
		TCodCanal.Name = "TCodCanal"
		TCodCanal.RightToLeft = System.Windows.Forms.RightToLeft.No
		TCodCanal.Size = New System.Drawing.Size(46, 21)
		TCodCanal.TabIndex = 18
		'Label19
		Label19.BackColor = System.Drawing.SystemColors.Control
		Label19.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Label19.Cursor = System.Windows.Forms.Cursors.Default
		Label19.ForeColor = System.Drawing.SystemColors.Highlight
		Label19.Location = New System.Drawing.Point(161, 63)
		Label19.Name = "Label19"
		Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
		Label19.Size = New System.Drawing.Size(247, 17)
		Label19.TabIndex = 13
		'Label18
		Label18.BackColor = System.Drawing.SystemColors.Control
		Label18.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Label18.Cursor = System.Windows.Forms.Cursors.Default
		Label18.ForeColor = System.Drawing.SystemColors.Highlight
		Label18.Location = New System.Drawing.Point(161, 42)
		Label18.Name = "Label18"
		Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
		Label18.Size = New System.Drawing.Size(247, 17)
		Label18.TabIndex = 9
		'TTipo
		TTipo.AcceptsReturn = True
		TTipo.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
		TTipo.Cursor = System.Windows.Forms.Cursors.IBeam
		TTipo.ForeColor = System.Drawing.SystemColors.WindowText
		TTipo.Location = New System.Drawing.Point(50, 19)
		TTipo.MaxLength = 0
		TTipo.Name = "TTipo"
		TTipo.RightToLeft = System.Windows.Forms.RightToLeft.No
		TTipo.Size = New System.Drawing.Size(75, 21)
		TTipo.TabIndex = 1
		ToolTip1.SetToolTip(TTipo, "Tipo de cliente")
		'L_L_5
		L_L_5.AutoSize = True
		L_L_5.BackColor = System.Drawing.Color.Transparent
		L_L_5.Cursor = System.Windows.Forms.Cursors.Default
		L_L_5.ForeColor = System.Drawing.SystemColors.ControlText
		L_L_5.Location = New System.Drawing.Point(8, 23)
		L_L_5.Name = "L_L_5"
		L_L_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		L_L_5.Size = New System.Drawing.Size(27, 13)
		L_L_5.TabIndex = 0
		L_L_5.Text = "Tipo"
		'BTipo
		BTipo.BackColor = System.Drawing.SystemColors.Control
		BTipo.Cursor = System.Windows.Forms.Cursors.Default
		BTipo.ForeColor = System.Drawing.SystemColors.ControlText
		BTipo.Location = New System.Drawing.Point(126, 18)
		BTipo.Name = "BTipo"
		BTipo.RightToLeft = System.Windows.Forms.RightToLeft.No
		BTipo.Size = New System.Drawing.Size(33, 21)
		BTipo.TabIndex = 2
		BTipo.Text = "..."
		BTipo.UseVisualStyleBackColor = False
		'BTerceroInterno
		BTerceroInterno.BackColor = System.Drawing.SystemColors.Control
		BTerceroInterno.Cursor = System.Windows.Forms.Cursors.Default
		BTerceroInterno.ForeColor = System.Drawing.SystemColors.ControlText
		BTerceroInterno.Location = New System.Drawing.Point(375, 103)
		BTerceroInterno.Name = "BTerceroInterno"
		BTerceroInterno.RightToLeft = System.Windows.Forms.RightToLeft.No
		BTerceroInterno.Size = New System.Drawing.Size(33, 22)
		BTerceroInterno.TabIndex = 117
		BTerceroInterno.Text = "..."
		BTerceroInterno.UseVisualStyleBackColor = False
		'L_L_22
		L_L_22.AutoSize = True
		L_L_22.BackColor = System.Drawing.Color.Transparent
		L_L_22.Cursor = System.Windows.Forms.Cursors.Default
		L_L_22.ForeColor = System.Drawing.SystemColors.ControlText
		L_L_22.Location = New System.Drawing.Point(6, 85)
		L_L_22.Name = "L_L_22"
		L_L_22.RightToLeft = System.Windows.Forms.RightToLeft.No
		L_L_22.Size = New System.Drawing.Size(44, 13)
		L_L_22.TabIndex = 15
		L_L_22.Text = "Cadena"
		'CoEstado
		CoEstado.BackColor = System.Drawing.SystemColors.Window
		CoEstado.Cursor = System.Windows.Forms.Cursors.Default
		CoEstado.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		CoEstado.ForeColor = System.Drawing.SystemColors.WindowText
		CoEstado.Location = New System.Drawing.Point(368, 17)
		CoEstado.Name = "CoEstado"
		CoEstado.RightToLeft = System.Windows.Forms.RightToLeft.No
		CoEstado.Size = New System.Drawing.Size(40, 21)
		CoEstado.TabIndex = 5
		ToolTip1.SetToolTip(CoEstado, "Estado")
		'TTerceroInterno
		TTerceroInterno.AcceptsReturn = True
		TTerceroInterno.BackColor = System.Drawing.SystemColors.Window
		TTerceroInterno.Cursor = System.Windows.Forms.Cursors.IBeam
		TTerceroInterno.ForeColor = System.Drawing.SystemColors.WindowText
		TTerceroInterno.Location = New System.Drawing.Point(299, 104)
		TTerceroInterno.MaxLength = 0
		TTerceroInterno.Name = "TTerceroInterno"
		TTerceroInterno.RightToLeft = System.Windows.Forms.RightToLeft.No
		TTerceroInterno.Size = New System.Drawing.Size(75, 21)
		TTerceroInterno.TabIndex = 24
		'LTipo
		LTipo.BackColor = System.Drawing.SystemColors.Control
		LTipo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		LTipo.Cursor = System.Windows.Forms.Cursors.Default
		LTipo.ForeColor = System.Drawing.SystemColors.Highlight
		LTipo.Location = New System.Drawing.Point(161, 21)
		LTipo.Name = "LTipo"
		LTipo.RightToLeft = System.Windows.Forms.RightToLeft.No
		LTipo.Size = New System.Drawing.Size(145, 17)
		LTipo.TabIndex = 3
		'L_L_21
		L_L_21.AutoSize = True
		L_L_21.BackColor = System.Drawing.Color.Transparent
		L_L_21.Cursor = System.Windows.Forms.Cursors.Default
		L_L_21.ForeColor = System.Drawing.SystemColors.ControlText
		L_L_21.Location = New System.Drawing.Point(126, 86)
		L_L_21.Name = "L_L_21"
		L_L_21.RightToLeft = System.Windows.Forms.RightToLeft.No
		L_L_21.Size = New System.Drawing.Size(34, 13)
		L_L_21.TabIndex = 17
		L_L_21.Text = "Canal"
		'TCliente
		TCliente.AcceptsReturn = True
		TCliente.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
		TCliente.Cursor = System.Windows.Forms.Cursors.IBeam
		TCliente.ForeColor = System.Drawing.SystemColors.WindowText
		TCliente.Location = New System.Drawing.Point(50, 40)
		TCliente.MaxLength = 0
		TCliente.Name = "TCliente"
		TCliente.RightToLeft = System.Windows.Forms.RightToLeft.No
		TCliente.Size = New System.Drawing.Size(75, 21)
		TCliente.TabIndex = 7
		'L_L_1
		L_L_1.AutoSize = True
		L_L_1.BackColor = System.Drawing.Color.Transparent
		L_L_1.Cursor = System.Windows.Forms.Cursors.Default
		L_L_1.ForeColor = System.Drawing.SystemColors.ControlText
		L_L_1.Location = New System.Drawing.Point(6, 44)
		L_L_1.Name = "L_L_1"
		L_L_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		L_L_1.Size = New System.Drawing.Size(40, 13)
		L_L_1.TabIndex = 6
		L_L_1.Text = "Cliente"
		'BCliente
		BCliente.BackColor = System.Drawing.SystemColors.Control
		BCliente.Cursor = System.Windows.Forms.Cursors.Default
		BCliente.ForeColor = System.Drawing.SystemColors.ControlText
		BCliente.Location = New System.Drawing.Point(126, 39)
		BCliente.Name = "BCliente"
		BCliente.RightToLeft = System.Windows.Forms.RightToLeft.No
		BCliente.Size = New System.Drawing.Size(33, 21)
		BCliente.TabIndex = 8
		BCliente.Text = "..."
		BCliente.UseVisualStyleBackColor = False
		'TCentro
		TCentro.AcceptsReturn = True
		TCentro.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
		TCentro.Cursor = System.Windows.Forms.Cursors.IBeam
		TCentro.ForeColor = System.Drawing.SystemColors.WindowText
		TCentro.Location = New System.Drawing.Point(50, 61)
		TCentro.MaxLength = 0
		TCentro.Name = "TCentro"
		TCentro.RightToLeft = System.Windows.Forms.RightToLeft.No
		TCentro.Size = New System.Drawing.Size(75, 21)
		TCentro.TabIndex = 11
		'L_L_2
		L_L_2.AutoSize = True
		L_L_2.BackColor = System.Drawing.Color.Transparent
		L_L_2.Cursor = System.Windows.Forms.Cursors.Default
		L_L_2.ForeColor = System.Drawing.SystemColors.ControlText
		L_L_2.Location = New System.Drawing.Point(6, 64)
		L_L_2.Name = "L_L_2"
		L_L_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		L_L_2.Size = New System.Drawing.Size(40, 13)
		L_L_2.TabIndex = 10
		L_L_2.Text = "Centro"
		'BCentro
		BCentro.BackColor = System.Drawing.SystemColors.Control
		BCentro.Cursor = System.Windows.Forms.Cursors.Default
		BCentro.ForeColor = System.Drawing.SystemColors.ControlText
		BCentro.Location = New System.Drawing.Point(126, 61)
		BCentro.Name = "BCentro"
		BCentro.RightToLeft = System.Windows.Forms.RightToLeft.No
		BCentro.Size = New System.Drawing.Size(33, 21)
		BCentro.TabIndex = 12
		BCentro.Text = "..."
		BCentro.UseVisualStyleBackColor = False
		'L_L_16
		L_L_16.AutoSize = True
		L_L_16.BackColor = System.Drawing.Color.Transparent
		L_L_16.Cursor = System.Windows.Forms.Cursors.Default
		L_L_16.ForeColor = System.Drawing.SystemColors.ControlText
		L_L_16.Location = New System.Drawing.Point(212, 106)
		L_L_16.Name = "L_L_16"
		L_L_16.RightToLeft = System.Windows.Forms.RightToLeft.No
		L_L_16.Size = New System.Drawing.Size(81, 13)
		L_L_16.TabIndex = 22
		L_L_16.Text = "Tercero interno"
		'Label17
		Label17.AutoSize = True
		Label17.BackColor = System.Drawing.Color.Transparent
		Label17.Cursor = System.Windows.Forms.Cursors.Default
		Label17.ForeColor = System.Drawing.SystemColors.ControlText
		Label17.Location = New System.Drawing.Point(313, 22)
		Label17.Name = "Label17"
		Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
		Label17.Size = New System.Drawing.Size(56, 13)
		Label17.TabIndex = 4
		Label17.Text = "Estado cli."
		'GrFFacturacion
		GrFFacturacion.BackColor = System.Drawing.Color.Transparent
		GrFFacturacion.Controls.Add(BFFacturacionFin)
		GrFFacturacion.Controls.Add(TFFacturacionFin)
		GrFFacturacion.Controls.Add(TFFacturacionIni)
		GrFFacturacion.Controls.Add(BFFacturacionIni)
		GrFFacturacion.Controls.Add(Label14)
		GrFFacturacion.Controls.Add(Label15)
		GrFFacturacion.ForeColor = System.Drawing.SystemColors.Highlight
		GrFFacturacion.Location = New System.Drawing.Point(469, 3)
		GrFFacturacion.Name = "GrFFacturacion"
		GrFFacturacion.RightToLeft = System.Windows.Forms.RightToLeft.No
		GrFFacturacion.Size = New System.Drawing.Size(149, 71)
		GrFFacturacion.TabIndex = 7
		GrFFacturacion.TabStop = False
		GrFFacturacion.Text = "Fechas FACTURACION"
		'BFFacturacionFin
		BFFacturacionFin.BackColor = System.Drawing.SystemColors.Control
		BFFacturacionFin.Cursor = System.Windows.Forms.Cursors.Default
		BFFacturacionFin.ForeColor = System.Drawing.SystemColors.ControlText
		BFFacturacionFin.Location = New System.Drawing.Point(111, 40)
		BFFacturacionFin.Name = "BFFacturacionFin"
		BFFacturacionFin.RightToLeft = System.Windows.Forms.RightToLeft.No
		BFFacturacionFin.Size = New System.Drawing.Size(33, 21)
		BFFacturacionFin.TabIndex = 5
		BFFacturacionFin.TabStop = False
		BFFacturacionFin.Text = "..."
		BFFacturacionFin.UseVisualStyleBackColor = False
		'TFFacturacionFin
		TFFacturacionFin.AcceptsReturn = True
		TFFacturacionFin.BackColor = System.Drawing.SystemColors.Window
		TFFacturacionFin.Cursor = System.Windows.Forms.Cursors.IBeam
		TFFacturacionFin.ForeColor = System.Drawing.SystemColors.WindowText
		TFFacturacionFin.Location = New System.Drawing.Point(41, 40)
		TFFacturacionFin.MaxLength = 0
		TFFacturacionFin.Name = "TFFacturacionFin"
		TFFacturacionFin.RightToLeft = System.Windows.Forms.RightToLeft.No
		TFFacturacionFin.Size = New System.Drawing.Size(69, 21)
		TFFacturacionFin.TabIndex = 4
		'TFFacturacionIni
		TFFacturacionIni.AcceptsReturn = True
		TFFacturacionIni.BackColor = System.Drawing.SystemColors.Window
		TFFacturacionIni.Cursor = System.Windows.Forms.Cursors.IBeam
		TFFacturacionIni.ForeColor = System.Drawing.SystemColors.WindowText
		TFFacturacionIni.Location = New System.Drawing.Point(41, 19)
		TFFacturacionIni.MaxLength = 0
		TFFacturacionIni.Name = "TFFacturacionIni"
		TFFacturacionIni.RightToLeft = System.Windows.Forms.RightToLeft.No
		TFFacturacionIni.Size = New System.Drawing.Size(69, 21)
		TFFacturacionIni.TabIndex = 1
		'BFFacturacionIni
		BFFacturacionIni.BackColor = System.Drawing.SystemColors.Control
		BFFacturacionIni.Cursor = System.Windows.Forms.Cursors.Default
		BFFacturacionIni.ForeColor = System.Drawing.SystemColors.ControlText
		BFFacturacionIni.Location = New System.Drawing.Point(111, 19)
		BFFacturacionIni.Name = "BFFacturacionIni"
		BFFacturacionIni.RightToLeft = System.Windows.Forms.RightToLeft.No
		BFFacturacionIni.Size = New System.Drawing.Size(33, 21)
		BFFacturacionIni.TabIndex = 2
		BFFacturacionIni.TabStop = False
		BFFacturacionIni.Text = "..."
		BFFacturacionIni.UseVisualStyleBackColor = False
		'Label14
		Label14.AutoSize = True
		Label14.BackColor = System.Drawing.Color.Transparent
		Label14.Cursor = System.Windows.Forms.Cursors.Default
		Label14.ForeColor = System.Drawing.SystemColors.ControlText
		Label14.Location = New System.Drawing.Point(4, 43)
		Label14.Name = "Label14"
		Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
		Label14.Size = New System.Drawing.Size(35, 13)
		Label14.TabIndex = 3
		Label14.Text = "Hasta"
		'Label15
		Label15.AutoSize = True
		Label15.BackColor = System.Drawing.Color.Transparent
		Label15.Cursor = System.Windows.Forms.Cursors.Default
		Label15.ForeColor = System.Drawing.SystemColors.ControlText
		Label15.Location = New System.Drawing.Point(4, 22)
		Label15.Name = "Label15"
		Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
		Label15.Size = New System.Drawing.Size(37, 13)
		Label15.TabIndex = 0
		Label15.Text = "Desde"
		'GrFExportacion
		GrFExportacion.BackColor = System.Drawing.Color.Transparent
		GrFExportacion.Controls.Add(BFExportacionFin)
		GrFExportacion.Controls.Add(TFExportacionFin)
		GrFExportacion.Controls.Add(TFExportacionIni)
		GrFExportacion.Controls.Add(BFExportacionIni)
		GrFExportacion.Controls.Add(Label12)
		GrFExportacion.Controls.Add(Label13)
		GrFExportacion.ForeColor = System.Drawing.SystemColors.Highlight
		GrFExportacion.Location = New System.Drawing.Point(314, 3)
		GrFExportacion.Name = "GrFExportacion"
		GrFExportacion.RightToLeft = System.Windows.Forms.RightToLeft.No
		GrFExportacion.Size = New System.Drawing.Size(149, 68)
		GrFExportacion.TabIndex = 6
		GrFExportacion.TabStop = False
		GrFExportacion.Text = "Fechas EXPORTACION"
		'BFExportacionFin
		BFExportacionFin.BackColor = System.Drawing.SystemColors.Control
		BFExportacionFin.Cursor = System.Windows.Forms.Cursors.Default
		BFExportacionFin.ForeColor = System.Drawing.SystemColors.ControlText
		BFExportacionFin.Location = New System.Drawing.Point(111, 40)
		BFExportacionFin.Name = "BFExportacionFin"
		BFExportacionFin.RightToLeft = System.Windows.Forms.RightToLeft.No
		BFExportacionFin.Size = New System.Drawing.Size(33, 21)
		BFExportacionFin.TabIndex = 5
		BFExportacionFin.TabStop = False
		BFExportacionFin.Text = "..."
		BFExportacionFin.UseVisualStyleBackColor = False
		'TFExportacionFin
		TFExportacionFin.AcceptsReturn = True
		TFExportacionFin.BackColor = System.Drawing.SystemColors.Window
		TFExportacionFin.Cursor = System.Windows.Forms.Cursors.IBeam
		TFExportacionFin.ForeColor = System.Drawing.SystemColors.WindowText
		TFExportacionFin.Location = New System.Drawing.Point(41, 40)
		TFExportacionFin.MaxLength = 0
		TFExportacionFin.Name = "TFExportacionFin"
		TFExportacionFin.RightToLeft = System.Windows.Forms.RightToLeft.No
		TFExportacionFin.Size = New System.Drawing.Size(69, 21)
		TFExportacionFin.TabIndex = 4
		'TFExportacionIni
		TFExportacionIni.AcceptsReturn = True
		TFExportacionIni.BackColor = System.Drawing.SystemColors.Window
		TFExportacionIni.Cursor = System.Windows.Forms.Cursors.IBeam
		TFExportacionIni.ForeColor = System.Drawing.SystemColors.WindowText
		TFExportacionIni.Location = New System.Drawing.Point(41, 19)
		TFExportacionIni.MaxLength = 0
		TFExportacionIni.Name = "TFExportacionIni"
		TFExportacionIni.RightToLeft = System.Windows.Forms.RightToLeft.No
		TFExportacionIni.Size = New System.Drawing.Size(69, 21)
		TFExportacionIni.TabIndex = 1
		'BFExportacionIni
		BFExportacionIni.BackColor = System.Drawing.SystemColors.Control
		BFExportacionIni.Cursor = System.Windows.Forms.Cursors.Default
		BFExportacionIni.ForeColor = System.Drawing.SystemColors.ControlText
		BFExportacionIni.Location = New System.Drawing.Point(111, 19)
		BFExportacionIni.Name = "BFExportacionIni"
		BFExportacionIni.RightToLeft = System.Windows.Forms.RightToLeft.No
		BFExportacionIni.Size = New System.Drawing.Size(33, 21)
		BFExportacionIni.TabIndex = 2
		BFExportacionIni.TabStop = False
		BFExportacionIni.Text = "..."
		BFExportacionIni.UseVisualStyleBackColor = False
		'Label12
		Label12.AutoSize = True
		Label12.BackColor = System.Drawing.Color.Transparent
		Label12.Cursor = System.Windows.Forms.Cursors.Default
		Label12.ForeColor = System.Drawing.SystemColors.ControlText
		Label12.Location = New System.Drawing.Point(4, 43)
		Label12.Name = "Label12"
		Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Label12.Size = New System.Drawing.Size(35, 13)
		Label12.TabIndex = 3
		Label12.Text = "Hasta"
		'Label13
		Label13.AutoSize = True
		Label13.BackColor = System.Drawing.Color.Transparent
		Label13.Cursor = System.Windows.Forms.Cursors.Default
		Label13.ForeColor = System.Drawing.SystemColors.ControlText
		Label13.Location = New System.Drawing.Point(4, 22)
		Label13.Name = "Label13"
		Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
		Label13.Size = New System.Drawing.Size(37, 13)
		Label13.TabIndex = 0
		Label13.Text = "Desde"
		'GrFConformacion
		GrFConformacion.BackColor = System.Drawing.Color.Transparent
		GrFConformacion.Controls.Add(BFConformacionFin)
		GrFConformacion.Controls.Add(TFConformacionFin)
		GrFConformacion.Controls.Add(TFConformacionIni)
		GrFConformacion.Controls.Add(BFConformacionIni)
		GrFConformacion.Controls.Add(Label10)
		GrFConformacion.Controls.Add(Label11)
		GrFConformacion.ForeColor = System.Drawing.SystemColors.Highlight
		GrFConformacion.Location = New System.Drawing.Point(159, 3)
		GrFConformacion.Name = "GrFConformacion"
		GrFConformacion.RightToLeft = System.Windows.Forms.RightToLeft.No
		GrFConformacion.Size = New System.Drawing.Size(149, 68)
		GrFConformacion.TabIndex = 5
		GrFConformacion.TabStop = False
		GrFConformacion.Text = "Fechas CONFORMACION"
		'BFConformacionFin
		BFConformacionFin.BackColor = System.Drawing.SystemColors.Control
		BFConformacionFin.Cursor = System.Windows.Forms.Cursors.Default
		BFConformacionFin.ForeColor = System.Drawing.SystemColors.ControlText
		BFConformacionFin.Location = New System.Drawing.Point(111, 40)
		BFConformacionFin.Name = "BFConformacionFin"
		BFConformacionFin.RightToLeft = System.Windows.Forms.RightToLeft.No
		BFConformacionFin.Size = New System.Drawing.Size(33, 21)
		BFConformacionFin.TabIndex = 5
		BFConformacionFin.TabStop = False
		BFConformacionFin.Text = "..."
		BFConformacionFin.UseVisualStyleBackColor = False
		'TFConformacionFin
		TFConformacionFin.AcceptsReturn = True
		TFConformacionFin.BackColor = System.Drawing.SystemColors.Window
		TFConformacionFin.Cursor = System.Windows.Forms.Cursors.IBeam
		TFConformacionFin.ForeColor = System.Drawing.SystemColors.WindowText
		TFConformacionFin.Location = New System.Drawing.Point(41, 40)
		TFConformacionFin.MaxLength = 0
		TFConformacionFin.Name = "TFConformacionFin"
		TFConformacionFin.RightToLeft = System.Windows.Forms.RightToLeft.No
		TFConformacionFin.Size = New System.Drawing.Size(69, 21)
		TFConformacionFin.TabIndex = 4
		'TFConformacionIni
		TFConformacionIni.AcceptsReturn = True
		TFConformacionIni.BackColor = System.Drawing.SystemColors.Window
		TFConformacionIni.Cursor = System.Windows.Forms.Cursors.IBeam
		TFConformacionIni.ForeColor = System.Drawing.SystemColors.WindowText
		TFConformacionIni.Location = New System.Drawing.Point(41, 19)
		TFConformacionIni.MaxLength = 0
		TFConformacionIni.Name = "TFConformacionIni"
		TFConformacionIni.RightToLeft = System.Windows.Forms.RightToLeft.No
		TFConformacionIni.Size = New System.Drawing.Size(69, 21)
		TFConformacionIni.TabIndex = 1
		'BFConformacionIni
		BFConformacionIni.BackColor = System.Drawing.SystemColors.Control
		BFConformacionIni.Cursor = System.Windows.Forms.Cursors.Default
		BFConformacionIni.ForeColor = System.Drawing.SystemColors.ControlText
		BFConformacionIni.Location = New System.Drawing.Point(111, 19)
		BFConformacionIni.Name = "BFConformacionIni"
		BFConformacionIni.RightToLeft = System.Windows.Forms.RightToLeft.No
		BFConformacionIni.Size = New System.Drawing.Size(33, 21)
		BFConformacionIni.TabIndex = 2
		BFConformacionIni.TabStop = False
		BFConformacionIni.Text = "..."
		BFConformacionIni.UseVisualStyleBackColor = False
		'Label10
		Label10.AutoSize = True
		Label10.BackColor = System.Drawing.Color.Transparent
		Label10.Cursor = System.Windows.Forms.Cursors.Default
		Label10.ForeColor = System.Drawing.SystemColors.ControlText
		Label10.Location = New System.Drawing.Point(4, 43)
		Label10.Name = "Label10"
		Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Label10.Size = New System.Drawing.Size(35, 13)
		Label10.TabIndex = 3
		Label10.Text = "Hasta"
		'Label11
		Label11.AutoSize = True
		Label11.BackColor = System.Drawing.Color.Transparent
		Label11.Cursor = System.Windows.Forms.Cursors.Default
		Label11.ForeColor = System.Drawing.SystemColors.ControlText
		Label11.Location = New System.Drawing.Point(4, 22)
		Label11.Name = "Label11"
		Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Label11.Size = New System.Drawing.Size(37, 13)
		Label11.TabIndex = 0
		Label11.Text = "Desde"
		'GrFCierre
		GrFCierre.BackColor = System.Drawing.Color.Transparent
		GrFCierre.Controls.Add(BFCierreFin)
		GrFCierre.Controls.Add(TFCierreFin)
		GrFCierre.Controls.Add(TFCierreIni)
		GrFCierre.Controls.Add(BFCierreIni)
		GrFCierre.Controls.Add(Label8)
		GrFCierre.Controls.Add(Label9)
		GrFCierre.ForeColor = System.Drawing.SystemColors.Highlight
		GrFCierre.Location = New System.Drawing.Point(198, 85)
		GrFCierre.Name = "GrFCierre"
		GrFCierre.RightToLeft = System.Windows.Forms.RightToLeft.No
		GrFCierre.Size = New System.Drawing.Size(149, 69)
		GrFCierre.TabIndex = 4
		GrFCierre.TabStop = False
		GrFCierre.Text = "Fechas CIERRE"
		'BFCierreFin
		BFCierreFin.BackColor = System.Drawing.SystemColors.Control
		BFCierreFin.Cursor = System.Windows.Forms.Cursors.Default
		BFCierreFin.ForeColor = System.Drawing.SystemColors.ControlText
		BFCierreFin.Location = New System.Drawing.Point(111, 41)
		BFCierreFin.Name = "BFCierreFin"
		BFCierreFin.RightToLeft = System.Windows.Forms.RightToLeft.No
		BFCierreFin.Size = New System.Drawing.Size(33, 21)
		BFCierreFin.TabIndex = 5
		BFCierreFin.TabStop = False
		BFCierreFin.Text = "..."
		BFCierreFin.UseVisualStyleBackColor = False
		'TFCierreFin
		TFCierreFin.AcceptsReturn = True
		TFCierreFin.BackColor = System.Drawing.SystemColors.Window
		TFCierreFin.Cursor = System.Windows.Forms.Cursors.IBeam
		TFCierreFin.ForeColor = System.Drawing.SystemColors.WindowText
		TFCierreFin.Location = New System.Drawing.Point(41, 41)
		TFCierreFin.MaxLength = 0
		TFCierreFin.Name = "TFCierreFin"
		TFCierreFin.RightToLeft = System.Windows.Forms.RightToLeft.No
		TFCierreFin.Size = New System.Drawing.Size(69, 21)
		TFCierreFin.TabIndex = 4
		'TFCierreIni
		TFCierreIni.AcceptsReturn = True
		TFCierreIni.BackColor = System.Drawing.SystemColors.Window
		TFCierreIni.Cursor = System.Windows.Forms.Cursors.IBeam
		TFCierreIni.ForeColor = System.Drawing.SystemColors.WindowText
		TFCierreIni.Location = New System.Drawing.Point(41, 19)
		TFCierreIni.MaxLength = 0
		TFCierreIni.Name = "TFCierreIni"
		TFCierreIni.RightToLeft = System.Windows.Forms.RightToLeft.No
		TFCierreIni.Size = New System.Drawing.Size(69, 21)
		TFCierreIni.TabIndex = 1
		'BFCierreIni
		BFCierreIni.BackColor = System.Drawing.SystemColors.Control
		BFCierreIni.Cursor = System.Windows.Forms.Cursors.Default
		BFCierreIni.ForeColor = System.Drawing.SystemColors.ControlText
		BFCierreIni.Location = New System.Drawing.Point(111, 19)
		BFCierreIni.Name = "BFCierreIni"
		BFCierreIni.RightToLeft = System.Windows.Forms.RightToLeft.No
		BFCierreIni.Size = New System.Drawing.Size(33, 21)
		BFCierreIni.TabIndex = 2
		BFCierreIni.TabStop = False
		BFCierreIni.Text = "..."
		BFCierreIni.UseVisualStyleBackColor = False
		'Label8
		Label8.AutoSize = True
		Label8.BackColor = System.Drawing.Color.Transparent
		Label8.Cursor = System.Windows.Forms.Cursors.Default
		Label8.ForeColor = System.Drawing.SystemColors.ControlText
		Label8.Location = New System.Drawing.Point(4, 44)
		Label8.Name = "Label8"
		Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Label8.Size = New System.Drawing.Size(35, 13)
		Label8.TabIndex = 3
		Label8.Text = "Hasta"
		'Label9
		Label9.AutoSize = True
		Label9.BackColor = System.Drawing.Color.Transparent
		Label9.Cursor = System.Windows.Forms.Cursors.Default
		Label9.ForeColor = System.Drawing.SystemColors.ControlText
		Label9.Location = New System.Drawing.Point(4, 22)
		Label9.Name = "Label9"
		Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Label9.Size = New System.Drawing.Size(37, 13)
		Label9.TabIndex = 0
		Label9.Text = "Desde"
		'GrFPedido
		GrFPedido.BackColor = System.Drawing.Color.Transparent
		GrFPedido.Controls.Add(BFPedidoFin)
		GrFPedido.Controls.Add(BFPedidoIni)
		GrFPedido.Controls.Add(TFPedidoFin)
		GrFPedido.Controls.Add(TFPedidoIni)
		GrFPedido.Controls.Add(Label6)
		GrFPedido.Controls.Add(Label7)
		GrFPedido.ForeColor = System.Drawing.SystemColors.Highlight
		GrFPedido.Location = New System.Drawing.Point(4, 3)
		GrFPedido.Name = "GrFPedido"
		GrFPedido.RightToLeft = System.Windows.Forms.RightToLeft.No
		GrFPedido.Size = New System.Drawing.Size(149, 68)
		GrFPedido.TabIndex = 2
		GrFPedido.TabStop = False
		GrFPedido.Text = "&Fechas PEDIDO"
		'BFPedidoFin
		BFPedidoFin.BackColor = System.Drawing.SystemColors.Control
		BFPedidoFin.Cursor = System.Windows.Forms.Cursors.Default
		BFPedidoFin.ForeColor = System.Drawing.SystemColors.ControlText
		BFPedidoFin.Location = New System.Drawing.Point(111, 40)
		BFPedidoFin.Name = "BFPedidoFin"
		BFPedidoFin.RightToLeft = System.Windows.Forms.RightToLeft.No
		BFPedidoFin.Size = New System.Drawing.Size(33, 21)
		BFPedidoFin.TabIndex = 5
		BFPedidoFin.TabStop = False
		BFPedidoFin.Text = "..."
		BFPedidoFin.UseVisualStyleBackColor = False
		'BFPedidoIni
		BFPedidoIni.BackColor = System.Drawing.SystemColors.Control
		BFPedidoIni.Cursor = System.Windows.Forms.Cursors.Default
		BFPedidoIni.ForeColor = System.Drawing.SystemColors.ControlText
		BFPedidoIni.Location = New System.Drawing.Point(111, 19)
		BFPedidoIni.Name = "BFPedidoIni"
		BFPedidoIni.RightToLeft = System.Windows.Forms.RightToLeft.No
		BFPedidoIni.Size = New System.Drawing.Size(33, 21)
		BFPedidoIni.TabIndex = 2
		BFPedidoIni.TabStop = False
		BFPedidoIni.Text = "..."
		BFPedidoIni.UseVisualStyleBackColor = False
		'TFPedidoFin
		TFPedidoFin.AcceptsReturn = True
		TFPedidoFin.BackColor = System.Drawing.SystemColors.Window
		TFPedidoFin.Cursor = System.Windows.Forms.Cursors.IBeam
		TFPedidoFin.ForeColor = System.Drawing.SystemColors.WindowText
		TFPedidoFin.Location = New System.Drawing.Point(41, 40)
		TFPedidoFin.MaxLength = 0
		TFPedidoFin.Name = "TFPedidoFin"
		TFPedidoFin.RightToLeft = System.Windows.Forms.RightToLeft.No
		TFPedidoFin.Size = New System.Drawing.Size(69, 21)
		TFPedidoFin.TabIndex = 4
		'TFPedidoIni
		TFPedidoIni.AcceptsReturn = True
		TFPedidoIni.BackColor = System.Drawing.SystemColors.Window
		TFPedidoIni.Cursor = System.Windows.Forms.Cursors.IBeam
		TFPedidoIni.ForeColor = System.Drawing.SystemColors.WindowText
		TFPedidoIni.Location = New System.Drawing.Point(41, 19)
		TFPedidoIni.MaxLength = 0
		TFPedidoIni.Name = "TFPedidoIni"
		TFPedidoIni.RightToLeft = System.Windows.Forms.RightToLeft.No
		TFPedidoIni.Size = New System.Drawing.Size(69, 21)
		TFPedidoIni.TabIndex = 1
		'Label6
		Label6.AutoSize = True
		Label6.BackColor = System.Drawing.Color.Transparent
		Label6.Cursor = System.Windows.Forms.Cursors.Default
		Label6.ForeColor = System.Drawing.SystemColors.ControlText
		Label6.Location = New System.Drawing.Point(4, 43)
		Label6.Name = "Label6"
		Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Label6.Size = New System.Drawing.Size(35, 13)
		Label6.TabIndex = 3
		Label6.Text = "Hasta"
		'Label7
		Label7.AutoSize = True
		Label7.BackColor = System.Drawing.Color.Transparent
		Label7.Cursor = System.Windows.Forms.Cursors.Default
		Label7.ForeColor = System.Drawing.SystemColors.ControlText
		Label7.Location = New System.Drawing.Point(4, 22)
		Label7.Name = "Label7"
		Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Label7.Size = New System.Drawing.Size(37, 13)
		Label7.TabIndex = 0
		Label7.Text = "Desde"
		'GrFEntrega
		GrFEntrega.BackColor = System.Drawing.Color.Transparent
		GrFEntrega.Controls.Add(BFEntregaFin)
		GrFEntrega.Controls.Add(BFEntregaIni)
		GrFEntrega.Controls.Add(TFEntregaFin)
		GrFEntrega.Controls.Add(TFEntregaIni)
		GrFEntrega.Controls.Add(LFecha_1)
		GrFEntrega.Controls.Add(LFecha_0)
		GrFEntrega.ForeColor = System.Drawing.SystemColors.Highlight
		GrFEntrega.Location = New System.Drawing.Point(198, 3)
		GrFEntrega.Name = "GrFEntrega"
		GrFEntrega.RightToLeft = System.Windows.Forms.RightToLeft.No
		GrFEntrega.Size = New System.Drawing.Size(149, 68)
		GrFEntrega.TabIndex = 3
		GrFEntrega.TabStop = False
		GrFEntrega.Text = "&Fechas ENTREGA"
		'BFEntregaFin
		BFEntregaFin.BackColor = System.Drawing.SystemColors.Control
		BFEntregaFin.Cursor = System.Windows.Forms.Cursors.Default
		BFEntregaFin.ForeColor = System.Drawing.SystemColors.ControlText
		BFEntregaFin.Location = New System.Drawing.Point(111, 41)
		BFEntregaFin.Name = "BFEntregaFin"
		BFEntregaFin.RightToLeft = System.Windows.Forms.RightToLeft.No
		BFEntregaFin.Size = New System.Drawing.Size(33, 21)
		BFEntregaFin.TabIndex = 5
		BFEntregaFin.TabStop = False
		BFEntregaFin.Text = "..."
		BFEntregaFin.UseVisualStyleBackColor = False
		'BFEntregaIni
		BFEntregaIni.BackColor = System.Drawing.SystemColors.Control
		BFEntregaIni.Cursor = System.Windows.Forms.Cursors.Default
		BFEntregaIni.ForeColor = System.Drawing.SystemColors.ControlText
		BFEntregaIni.Location = New System.Drawing.Point(111, 19)
		BFEntregaIni.Name = "BFEntregaIni"
		BFEntregaIni.RightToLeft = System.Windows.Forms.RightToLeft.No
		BFEntregaIni.Size = New System.Drawing.Size(33, 21)
		BFEntregaIni.TabIndex = 2
		BFEntregaIni.TabStop = False
		BFEntregaIni.Text = "..."
		BFEntregaIni.UseVisualStyleBackColor = False
		'TFEntregaFin
		TFEntregaFin.AcceptsReturn = True
		TFEntregaFin.BackColor = System.Drawing.SystemColors.Window
		TFEntregaFin.Cursor = System.Windows.Forms.Cursors.IBeam
		TFEntregaFin.ForeColor = System.Drawing.SystemColors.WindowText
		TFEntregaFin.Location = New System.Drawing.Point(41, 41)
		TFEntregaFin.MaxLength = 0
		TFEntregaFin.Name = "TFEntregaFin"
		TFEntregaFin.RightToLeft = System.Windows.Forms.RightToLeft.No
		TFEntregaFin.Size = New System.Drawing.Size(69, 21)
		TFEntregaFin.TabIndex = 4
		'TFEntregaIni
		TFEntregaIni.AcceptsReturn = True
		TFEntregaIni.BackColor = System.Drawing.SystemColors.Window
		TFEntregaIni.Cursor = System.Windows.Forms.Cursors.IBeam
		TFEntregaIni.ForeColor = System.Drawing.SystemColors.WindowText
		TFEntregaIni.Location = New System.Drawing.Point(41, 19)
		TFEntregaIni.MaxLength = 0
		TFEntregaIni.Name = "TFEntregaIni"
		TFEntregaIni.RightToLeft = System.Windows.Forms.RightToLeft.No
		TFEntregaIni.Size = New System.Drawing.Size(69, 21)
		TFEntregaIni.TabIndex = 1
		'LFecha_1
		LFecha_1.AutoSize = True
		LFecha_1.BackColor = System.Drawing.Color.Transparent
		LFecha_1.Cursor = System.Windows.Forms.Cursors.Default
		LFecha_1.ForeColor = System.Drawing.SystemColors.ControlText
		LFecha_1.Location = New System.Drawing.Point(4, 44)
		LFecha_1.Name = "LFecha_1"
		LFecha_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		LFecha_1.Size = New System.Drawing.Size(35, 13)
		LFecha_1.TabIndex = 3
		LFecha_1.Text = "Hasta"
		'LFecha_0
		LFecha_0.AutoSize = True
		LFecha_0.BackColor = System.Drawing.Color.Transparent
		LFecha_0.Cursor = System.Windows.Forms.Cursors.Default
		LFecha_0.ForeColor = System.Drawing.SystemColors.ControlText
		LFecha_0.Location = New System.Drawing.Point(4, 22)
		LFecha_0.Name = "LFecha_0"
		LFecha_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		LFecha_0.Size = New System.Drawing.Size(37, 13)
		LFecha_0.TabIndex = 0
		LFecha_0.Text = "Desde"
		'GroupBox1
		GroupBox1.Controls.Add(LPreparacion)
		GroupBox1.Controls.Add(CoPreparados)
		GroupBox1.Controls.Add(L_L_15)
		GroupBox1.Controls.Add(TPedido)
		GroupBox1.Controls.Add(TNumero)
		GroupBox1.Controls.Add(TSerie)
		GroupBox1.Controls.Add(TEjerci)
		GroupBox1.Controls.Add(TDelega)
		GroupBox1.Controls.Add(TEmpresa)
		GroupBox1.Controls.Add(LEmpr)
		GroupBox1.Controls.Add(Label5)
		GroupBox1.Controls.Add(Label2)
		GroupBox1.Controls.Add(Label3)
		GroupBox1.ForeColor = System.Drawing.SystemColors.Highlight
		GroupBox1.Location = New System.Drawing.Point(3, 3)
		GroupBox1.Name = "GroupBox1"
		GroupBox1.Size = New System.Drawing.Size(189, 151)
		GroupBox1.TabIndex = 0
		GroupBox1.TabStop = False
		GroupBox1.Text = "Datos principales"
		'LPreparacion
		LPreparacion.BackColor = System.Drawing.Color.Transparent
		LPreparacion.Cursor = System.Windows.Forms.Cursors.Default
		LPreparacion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		LPreparacion.ForeColor = System.Drawing.Color.Blue
		LPreparacion.Location = New System.Drawing.Point(8, 135)
		LPreparacion.Name = "LPreparacion"
		LPreparacion.RightToLeft = System.Windows.Forms.RightToLeft.No
		LPreparacion.Size = New System.Drawing.Size(156, 13)
		LPreparacion.TabIndex = 12
		LPreparacion.Text = "ALBARANES"
		LPreparacion.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'TPedido
		TPedido.AcceptsReturn = True
	End Sub

End Class
End Namespace
