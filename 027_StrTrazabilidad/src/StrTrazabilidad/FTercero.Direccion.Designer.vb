Namespace StrTrazabilidad
Partial Class FTercero
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FTercero))
        Me.BTipoCliente.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BTipoCliente.Size = New System.Drawing.Size(33, 21)
        Me.BTipoCliente.TabIndex = 4
        Me.BTipoCliente.TabStop = False
        Me.BTipoCliente.Text = "..."
        Me.BTipoCliente.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BTipoCliente.UseVisualStyleBackColor = False
        '
        'TTipoCliente
        '
        Me.TTipoCliente.AcceptsReturn = True
        Me.TTipoCliente.BackColor = System.Drawing.SystemColors.Window
        Me.TTipoCliente.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TTipoCliente.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TTipoCliente.Location = New System.Drawing.Point(249, 15)
        Me.TTipoCliente.MaxLength = 0
        Me.TTipoCliente.Name = "TTipoCliente"
        Me.TTipoCliente.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TTipoCliente.Size = New System.Drawing.Size(41, 20)
        Me.TTipoCliente.TabIndex = 3
        Me.TTipoCliente.Tag = "T.COD_TIPO_DEFECTO"
        '
        'TDato_0
        '
        Me.TDato_0.AcceptsReturn = True
        Me.TDato_0.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TDato_0.BackColor = System.Drawing.SystemColors.Window
        Me.TDato_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDato_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDato_0.Location = New System.Drawing.Point(76, 36)
        Me.TDato_0.MaxLength = 0
        Me.TDato_0.Name = "TDato_0"
        Me.TDato_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TDato_0.Size = New System.Drawing.Size(675, 20)
        Me.TDato_0.TabIndex = 6
        Me.TDato_0.Tag = "T.NOMBRE"
        '
        'Label93
        '
        Me.Label93.AutoSize = True
        Me.Label93.BackColor = System.Drawing.SystemColors.Control
        Me.Label93.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label93.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label93.Location = New System.Drawing.Point(140, 140)
        Me.Label93.Name = "Label93"
        Me.Label93.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label93.Size = New System.Drawing.Size(56, 13)
        Me.Label93.TabIndex = 16
        Me.Label93.Text = "Cod.Canal"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.BackColor = System.Drawing.SystemColors.Control
        Me.Label38.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label38.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label38.Location = New System.Drawing.Point(6, 139)
        Me.Label38.Name = "Label38"
        Me.Label38.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label38.Size = New System.Drawing.Size(66, 13)
        Me.Label38.TabIndex = 14
        Me.Label38.Text = "Cod.Cadena"
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.BackColor = System.Drawing.SystemColors.Control
        Me.Label58.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label58.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label58.Location = New System.Drawing.Point(495, 18)
        Me.Label58.Name = "Label58"
        Me.Label58.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label58.Size = New System.Drawing.Size(51, 13)
        Me.Label58.TabIndex = 20
        Me.Label58.Text = "Situación"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.BackColor = System.Drawing.SystemColors.Control
        Me.Label49.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label49.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label49.Location = New System.Drawing.Point(530, 139)
        Me.Label49.Name = "Label49"
        Me.Label49.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label49.Size = New System.Drawing.Size(38, 13)
        Me.Label49.TabIndex = 24
        Me.Label49.Text = "Sector"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.BackColor = System.Drawing.SystemColors.Control
        Me.Label48.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label48.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label48.Location = New System.Drawing.Point(404, 140)
        Me.Label48.Name = "Label48"
        Me.Label48.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label48.Size = New System.Drawing.Size(49, 13)
        Me.Label48.TabIndex = 18
        Me.Label48.Text = "Mercado"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.BackColor = System.Drawing.SystemColors.Control
        Me.Label40.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label40.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label40.Location = New System.Drawing.Point(179, 18)
        Me.Label40.Name = "Label40"
        Me.Label40.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label40.Size = New System.Drawing.Size(62, 13)
        Me.Label40.TabIndex = 2
        Me.Label40.Text = "Tipo cliente"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label12.Location = New System.Drawing.Point(10, 102)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(23, 13)
        Me.Label12.TabIndex = 11
        Me.Label12.Text = "CIF"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label2.Location = New System.Drawing.Point(8, 81)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(68, 13)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "Razón social"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label3.Location = New System.Drawing.Point(8, 40)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(44, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Nombre"
        '
        'LCodTercero
        '
        Me.LCodTercero.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LCodTercero.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LCodTercero.Cursor = System.Windows.Forms.Cursors.Default
        Me.LCodTercero.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LCodTercero.Location = New System.Drawing.Point(76, 14)
        Me.LCodTercero.Name = "LCodTercero"
        Me.LCodTercero.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LCodTercero.Size = New System.Drawing.Size(97, 21)
        Me.LCodTercero.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label1.Location = New System.Drawing.Point(8, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(40, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Código"
        '
        'LComprobarNif
        '
        Me.LComprobarNif.BackColor = System.Drawing.SystemColors.Control
        Me.LComprobarNif.Cursor = System.Windows.Forms.Cursors.Default
        Me.LComprobarNif.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LComprobarNif.Image = Global.My.Resources.Imagenes.Cancelar
        Me.LComprobarNif.Location = New System.Drawing.Point(301, 97)
        Me.LComprobarNif.Name = "LComprobarNif"
        Me.LComprobarNif.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LComprobarNif.Size = New System.Drawing.Size(29, 26)
        Me.LComprobarNif.TabIndex = 36
        Me.ToolTip1.SetToolTip(Me.LComprobarNif, "Compruebe que el CIF sea correcto")
        Me.LComprobarNif.Visible = False
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.BackColor = System.Drawing.Color.Transparent
        Me.Label46.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label46.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label46.Location = New System.Drawing.Point(13, 24)
        Me.Label46.Name = "Label46"
        Me.Label46.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label46.Size = New System.Drawing.Size(69, 13)
        Me.Label46.TabIndex = 31
        Me.Label46.Text = "Centro coste"
        '
        'FrAlta
        '
        Me.FrAlta.BackColor = System.Drawing.Color.Transparent
        Me.FrAlta.Controls.Add(Me.TDato_3)
        Me.FrAlta.Controls.Add(Me.TDato_2)
        Me.FrAlta.Controls.Add(Me.Label5)
        Me.FrAlta.Controls.Add(Me.Label4)
        Me.FrAlta.Enabled = False
        Me.FrAlta.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FrAlta.Location = New System.Drawing.Point(9, 13)
        Me.FrAlta.Name = "FrAlta"
        Me.FrAlta.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrAlta.Size = New System.Drawing.Size(168, 65)
        Me.FrAlta.TabIndex = 22
        Me.FrAlta.TabStop = False
        Me.FrAlta.Text = "Alta"
        '
        'TDato_3
        '
        Me.TDato_3.AcceptsReturn = True
        Me.TDato_3.BackColor = System.Drawing.SystemColors.Window
        Me.TDato_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDato_3.Enabled = False
        Me.TDato_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDato_3.Location = New System.Drawing.Point(52, 36)
        Me.TDato_3.MaxLength = 0
        Me.TDato_3.Name = "TDato_3"
        Me.TDato_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TDato_3.Size = New System.Drawing.Size(109, 20)
        Me.TDato_3.TabIndex = 3
        Me.TDato_3.Tag = "T.USUARIO_ALTA"
        '
        'TDato_2
        '
        Me.TDato_2.AcceptsReturn = True
        Me.TDato_2.BackColor = System.Drawing.SystemColors.Window
        Me.TDato_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDato_2.Enabled = False
        Me.TDato_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDato_2.Location = New System.Drawing.Point(52, 15)
        Me.TDato_2.MaxLength = 0
        Me.TDato_2.Name = "TDato_2"
        Me.TDato_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TDato_2.Size = New System.Drawing.Size(109, 20)
        Me.TDato_2.TabIndex = 1
        Me.TDato_2.Tag = "T.FECHA_ALTA"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label5.Location = New System.Drawing.Point(4, 40)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(43, 13)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "Usuario"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label4.Location = New System.Drawing.Point(4, 19)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(37, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Fecha"
        '
        'TDato_30
        '
        Me.TDato_30.AcceptsReturn = True
        Me.TDato_30.BackColor = System.Drawing.SystemColors.Window
        Me.TDato_30.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDato_30.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDato_30.Location = New System.Drawing.Point(366, 177)
        Me.TDato_30.MaxLength = 0
        Me.TDato_30.Name = "TDato_30"
        Me.TDato_30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TDato_30.Size = New System.Drawing.Size(104, 20)
        Me.TDato_30.TabIndex = 36
        Me.TDato_30.Tag = "T.FAX"
        '
        'TDato_29
        '
        Me.TDato_29.AcceptsReturn = True
        Me.TDato_29.BackColor = System.Drawing.SystemColors.Window
        Me.TDato_29.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDato_29.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDato_29.Location = New System.Drawing.Point(220, 177)
        Me.TDato_29.MaxLength = 0
        Me.TDato_29.Name = "TDato_29"
        Me.TDato_29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TDato_29.Size = New System.Drawing.Size(104, 20)
        Me.TDato_29.TabIndex = 34
        Me.TDato_29.Tag = "T.TELEFONO2"
        '
        'TDato_28
        '
        Me.TDato_28.AcceptsReturn = True
        Me.TDato_28.BackColor = System.Drawing.SystemColors.Window
        Me.TDato_28.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDato_28.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDato_28.Location = New System.Drawing.Point(79, 177)
        Me.TDato_28.MaxLength = 0
        Me.TDato_28.Name = "TDato_28"
        Me.TDato_28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TDato_28.Size = New System.Drawing.Size(103, 20)
        Me.TDato_28.TabIndex = 32
        Me.TDato_28.Tag = "T.TELEFONO1"
        '
        'TDato_25
        '
        Me.TDato_25.AcceptsReturn = True
        Me.TDato_25.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TDato_25.BackColor = System.Drawing.SystemColors.Window
        Me.TDato_25.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDato_25.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDato_25.Location = New System.Drawing.Point(79, 156)
        Me.TDato_25.MaxLength = 0
        Me.TDato_25.Name = "TDato_25"
        Me.TDato_25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TDato_25.Size = New System.Drawing.Size(686, 20)
        Me.TDato_25.TabIndex = 28
        Me.TDato_25.Tag = "T.EMAIL"
        '
        'TDato_24
        '
        Me.TDato_24.AcceptsReturn = True
        Me.TDato_24.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TDato_24.BackColor = System.Drawing.SystemColors.Window
        Me.TDato_24.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDato_24.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDato_24.Location = New System.Drawing.Point(79, 135)
        Me.TDato_24.MaxLength = 0
        Me.TDato_24.Name = "TDato_24"
        Me.TDato_24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TDato_24.Size = New System.Drawing.Size(686, 20)
        Me.TDato_24.TabIndex = 26
        Me.TDato_24.Tag = "T.WWW"
        '
        'TPaisNombre
        '
        Me.TPaisNombre.AcceptsReturn = True
        Me.TPaisNombre.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TPaisNombre.BackColor = System.Drawing.SystemColors.Window
        Me.TPaisNombre.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TPaisNombre.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TPaisNombre.Location = New System.Drawing.Point(447, 87)
        Me.TPaisNombre.MaxLength = 0
        Me.TPaisNombre.Name = "TPaisNombre"
        Me.TPaisNombre.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TPaisNombre.Size = New System.Drawing.Size(349, 20)
        Me.TPaisNombre.TabIndex = 24
        Me.TPaisNombre.Tag = "T.PAIS"
        '
        'TDato_8
        '
        Me.TDato_8.AcceptsReturn = True
        Me.TDato_8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TDato_8.BackColor = System.Drawing.SystemColors.Window
        Me.TDato_8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDato_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDato_8.Location = New System.Drawing.Point(247, 66)
        Me.TDato_8.MaxLength = 0
        Me.TDato_8.Name = "TDato_8"
        Me.TDato_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TDato_8.Size = New System.Drawing.Size(549, 20)
        Me.TDato_8.TabIndex = 18
        Me.TDato_8.Tag = "T.POBLACION"
        '
        'TDato_93
        '
        Me.TDato_93.AcceptsReturn = True
        Me.TDato_93.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TDato_93.BackColor = System.Drawing.SystemColors.Window
        Me.TDato_93.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDato_93.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDato_93.Location = New System.Drawing.Point(79, 45)
        Me.TDato_93.MaxLength = 0
        Me.TDato_93.Name = "TDato_93"
        Me.TDato_93.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TDato_93.Size = New System.Drawing.Size(717, 20)
        Me.TDato_93.TabIndex = 14
        Me.TDato_93.Tag = "T.POL_INDUSTRIAL"
        '
        'BZonaNielsen
        '
        Me.BZonaNielsen.BackColor = System.Drawing.SystemColors.Control
        Me.BZonaNielsen.Cursor = System.Windows.Forms.Cursors.Default
        Me.BZonaNielsen.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BZonaNielsen.Location = New System.Drawing.Point(141, 223)
        Me.BZonaNielsen.Name = "BZonaNielsen"
        Me.BZonaNielsen.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BZonaNielsen.Size = New System.Drawing.Size(33, 21)
        Me.BZonaNielsen.TabIndex = 42
        Me.BZonaNielsen.TabStop = False
        Me.BZonaNielsen.Text = "..."
        Me.BZonaNielsen.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BZonaNielsen.UseVisualStyleBackColor = False
        '
        'TZonaNielsen
        '
        Me.TZonaNielsen.AcceptsReturn = True
        Me.TZonaNielsen.BackColor = System.Drawing.SystemColors.Window
        Me.TZonaNielsen.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TZonaNielsen.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TZonaNielsen.Location = New System.Drawing.Point(79, 224)
        Me.TZonaNielsen.MaxLength = 0
        Me.TZonaNielsen.Name = "TZonaNielsen"
        Me.TZonaNielsen.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TZonaNielsen.Size = New System.Drawing.Size(61, 20)
        Me.TZonaNielsen.TabIndex = 41
        Me.TZonaNielsen.Tag = "T.ZONA_NIELSEN"
        '
        'BZona
        '
        Me.BZona.BackColor = System.Drawing.SystemColors.Control
        Me.BZona.Cursor = System.Windows.Forms.Cursors.Default
        Me.BZona.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BZona.Location = New System.Drawing.Point(141, 202)
        Me.BZona.Name = "BZona"
        Me.BZona.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BZona.Size = New System.Drawing.Size(33, 21)
        Me.BZona.TabIndex = 39
        Me.BZona.TabStop = False
        Me.BZona.Text = "..."
        Me.BZona.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BZona.UseVisualStyleBackColor = False
        '
        'TZona
        '
        Me.TZona.AcceptsReturn = True
        Me.TZona.BackColor = System.Drawing.SystemColors.Window
        Me.TZona.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TZona.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TZona.Location = New System.Drawing.Point(79, 203)
        Me.TZona.MaxLength = 0
        Me.TZona.Name = "TZona"
        Me.TZona.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TZona.Size = New System.Drawing.Size(61, 20)
        Me.TZona.TabIndex = 38
        Me.TZona.Tag = "T.COD_ZONA"
        '
        'TProvinciaNombre
        '
        Me.TProvinciaNombre.AcceptsReturn = True
        Me.TProvinciaNombre.BackColor = System.Drawing.SystemColors.Window
        Me.TProvinciaNombre.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TProvinciaNombre.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TProvinciaNombre.Location = New System.Drawing.Point(168, 87)
        Me.TProvinciaNombre.MaxLength = 0
        Me.TProvinciaNombre.Name = "TProvinciaNombre"
        Me.TProvinciaNombre.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TProvinciaNombre.Size = New System.Drawing.Size(161, 20)
        Me.TProvinciaNombre.TabIndex = 21
        Me.TProvinciaNombre.Tag = "T.PROVINCIA"
        '
        'TDato_7
        '
        Me.TDato_7.AcceptsReturn = True
        Me.TDato_7.BackColor = System.Drawing.SystemColors.Window
        Me.TDato_7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDato_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDato_7.Location = New System.Drawing.Point(79, 66)
        Me.TDato_7.MaxLength = 0
        Me.TDato_7.Name = "TDato_7"
        Me.TDato_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TDato_7.Size = New System.Drawing.Size(103, 20)
        Me.TDato_7.TabIndex = 16
        Me.TDato_7.Tag = "T.CDPOSTAL"
        '
        'TDato_63
        '
        Me.TDato_63.AcceptsReturn = True
        Me.TDato_63.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TDato_63.BackColor = System.Drawing.SystemColors.Window
        Me.TDato_63.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDato_63.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDato_63.Location = New System.Drawing.Point(763, 24)
        Me.TDato_63.MaxLength = 0
        Me.TDato_63.Name = "TDato_63"
        Me.TDato_63.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TDato_63.Size = New System.Drawing.Size(33, 20)
        Me.TDato_63.TabIndex = 12
        Me.TDato_63.Tag = "T.LETRA"
        '
        'TDato_62
        '
        Me.TDato_62.AcceptsReturn = True
        Me.TDato_62.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TDato_62.BackColor = System.Drawing.SystemColors.Window
        Me.TDato_62.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDato_62.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDato_62.Location = New System.Drawing.Point(728, 24)
        Me.TDato_62.MaxLength = 0
        Me.TDato_62.Name = "TDato_62"
        Me.TDato_62.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TDato_62.Size = New System.Drawing.Size(33, 20)
        Me.TDato_62.TabIndex = 10
        Me.TDato_62.Tag = "T.PISO"
        '
        'TDato_61
        '
        Me.TDato_61.AcceptsReturn = True
        Me.TDato_61.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TDato_61.BackColor = System.Drawing.SystemColors.Window
        Me.TDato_61.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDato_61.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDato_61.Location = New System.Drawing.Point(693, 24)
        Me.TDato_61.MaxLength = 0
        Me.TDato_61.Name = "TDato_61"
        Me.TDato_61.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TDato_61.Size = New System.Drawing.Size(33, 20)
        Me.TDato_61.TabIndex = 8
        Me.TDato_61.Tag = "T.ESCALERA"
        '
        'TDato_60
        '
        Me.TDato_60.AcceptsReturn = True
        Me.TDato_60.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TDato_60.BackColor = System.Drawing.SystemColors.Window
        Me.TDato_60.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDato_60.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDato_60.Location = New System.Drawing.Point(650, 24)
        Me.TDato_60.MaxLength = 0
        Me.TDato_60.Name = "TDato_60"
        Me.TDato_60.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TDato_60.Size = New System.Drawing.Size(40, 20)
        Me.TDato_60.TabIndex = 6
        Me.TDato_60.Tag = "T.NUMERO"
        '
        'TDato_6
        '
        Me.TDato_6.AcceptsReturn = True
        Me.TDato_6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TDato_6.BackColor = System.Drawing.SystemColors.Window
        Me.TDato_6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDato_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDato_6.Location = New System.Drawing.Point(52, 24)
        Me.TDato_6.MaxLength = 0
        Me.TDato_6.Name = "TDato_6"
        Me.TDato_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TDato_6.Size = New System.Drawing.Size(595, 20)
        Me.TDato_6.TabIndex = 4
        Me.TDato_6.Tag = "T.DIRECCION"
        '
        'TSigla
        '
        Me.TSigla.AcceptsReturn = True
        Me.TSigla.BackColor = System.Drawing.SystemColors.Window
        Me.TSigla.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TSigla.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TSigla.Location = New System.Drawing.Point(9, 24)
        Me.TSigla.MaxLength = 0
        Me.TSigla.Name = "TSigla"
        Me.TSigla.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TSigla.Size = New System.Drawing.Size(41, 20)
        Me.TSigla.TabIndex = 2
        Me.TSigla.Tag = "T.SIGLA"
        '
        'Label94
        '
        Me.Label94.AutoSize = True
        Me.Label94.BackColor = System.Drawing.Color.Transparent
        Me.Label94.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label94.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label94.Location = New System.Drawing.Point(6, 48)
        Me.Label94.Name = "Label94"
        Me.Label94.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label94.Size = New System.Drawing.Size(70, 13)
        Me.Label94.TabIndex = 13
        Me.Label94.Text = "Pol. Industrial"
        '
        'Label65
        '
        Me.Label65.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label65.AutoSize = True
        Me.Label65.BackColor = System.Drawing.Color.Transparent
        Me.Label65.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label65.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label65.Location = New System.Drawing.Point(764, 10)
        Me.Label65.Name = "Label65"
        Me.Label65.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label65.Size = New System.Drawing.Size(31, 13)
        Me.Label65.TabIndex = 11
        Me.Label65.Text = "Letra"
        '
        'Label64
        '
        Me.Label64.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label64.AutoSize = True
        Me.Label64.BackColor = System.Drawing.Color.Transparent
        Me.Label64.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label64.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label64.Location = New System.Drawing.Point(730, 10)
        Me.Label64.Name = "Label64"
        Me.Label64.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label64.Size = New System.Drawing.Size(27, 13)
        Me.Label64.TabIndex = 9
        Me.Label64.Text = "Piso"
        '
        'Label63
        '
        Me.Label63.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label63.AutoSize = True
        Me.Label63.BackColor = System.Drawing.Color.Transparent
        Me.Label63.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label63.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label63.Location = New System.Drawing.Point(695, 10)
        Me.Label63.Name = "Label63"
        Me.Label63.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label63.Size = New System.Drawing.Size(28, 13)
        Me.Label63.TabIndex = 7
        Me.Label63.Text = "Esc."
        '
        'Label62
        '
        Me.Label62.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label62.AutoSize = True
        Me.Label62.BackColor = System.Drawing.Color.Transparent
        Me.Label62.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label62.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label62.Location = New System.Drawing.Point(648, 10)
        Me.Label62.Name = "Label62"
        Me.Label62.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label62.Size = New System.Drawing.Size(44, 13)
        Me.Label62.TabIndex = 5
        Me.Label62.Text = "Número"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.BackColor = System.Drawing.Color.Transparent
        Me.Label31.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label31.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label31.Location = New System.Drawing.Point(335, 180)
        Me.Label31.Name = "Label31"
        Me.Label31.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label31.Size = New System.Drawing.Size(24, 13)
        Me.Label31.TabIndex = 35
        Me.Label31.Text = "Fax"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.BackColor = System.Drawing.Color.Transparent
        Me.Label30.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label30.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label30.Location = New System.Drawing.Point(188, 180)
        Me.Label30.Name = "Label30"
        Me.Label30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label30.Size = New System.Drawing.Size(31, 13)
        Me.Label30.TabIndex = 33
        Me.Label30.Text = "Tel 2"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label29.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label29.Location = New System.Drawing.Point(6, 181)
        Me.Label29.Name = "Label29"
        Me.Label29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label29.Size = New System.Drawing.Size(58, 13)
        Me.Label29.TabIndex = 31
        Me.Label29.Text = "Teléfono 1"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label26.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label26.Location = New System.Drawing.Point(7, 159)
        Me.Label26.Name = "Label26"
        Me.Label26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label26.Size = New System.Drawing.Size(34, 13)
        Me.Label26.TabIndex = 27
        Me.Label26.Text = "e-mail"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label25.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label25.Location = New System.Drawing.Point(6, 138)
        Me.Label25.Name = "Label25"
        Me.Label25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label25.Size = New System.Drawing.Size(31, 13)
        Me.Label25.TabIndex = 25
        Me.Label25.Text = "www"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label14.Location = New System.Drawing.Point(6, 228)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(70, 13)
        Me.Label14.TabIndex = 40
        Me.Label14.Text = "Zona Nielsen"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label13.Location = New System.Drawing.Point(6, 206)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(32, 13)
        Me.Label13.TabIndex = 37
        Me.Label13.Text = "Zona"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label11.Location = New System.Drawing.Point(335, 90)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(27, 13)
        Me.Label11.TabIndex = 22
        Me.Label11.Text = "Pais"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label10.Location = New System.Drawing.Point(6, 90)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(51, 13)
        Me.Label10.TabIndex = 19
        Me.Label10.Text = "Provincia"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label9.Location = New System.Drawing.Point(188, 69)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(53, 13)
        Me.Label9.TabIndex = 17
        Me.Label9.Text = "Localidad"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label8.Location = New System.Drawing.Point(6, 69)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(60, 13)
        Me.Label8.TabIndex = 15
        Me.Label8.Text = "Cod. postal"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label7.Location = New System.Drawing.Point(54, 10)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(52, 13)
        Me.Label7.TabIndex = 3
        Me.Label7.Text = "Dirección"
        '
        'SSTab1
        '
        Me.SSTab1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SSTab1.Controls.Add(Me.TabDireccion)
        Me.SSTab1.Controls.Add(Me.TabContactos)
        Me.SSTab1.Controls.Add(Me.TabCondiciones)
        Me.SSTab1.Controls.Add(Me.TabCliente)
        Me.SSTab1.Controls.Add(Me.TabCentros)
        Me.SSTab1.Controls.Add(Me.TabInfo)
        Me.SSTab1.Controls.Add(Me.TabContabilidad)
        Me.SSTab1.Controls.Add(Me.TabArticulos)
        Me.SSTab1.Controls.Add(Me.TabIntrastat)
        Me.SSTab1.Controls.Add(Me.TabDomBanc)
        Me.SSTab1.Controls.Add(Me.TabObservacion)
        Me.SSTab1.Controls.Add(Me.TabLog)
        Me.SSTab1.ItemSize = New System.Drawing.Size(42, 18)
        Me.SSTab1.Location = New System.Drawing.Point(4, 171)
        Me.SSTab1.Name = "SSTab1"
        Me.SSTab1.SelectedIndex = 0
        Me.SSTab1.Size = New System.Drawing.Size(835, 377)
        Me.SSTab1.TabIndex = 1
        '
        'TabDireccion
        '
        Me.TabDireccion.Controls.Add(Me.TabControl1)
        Me.TabDireccion.Location = New System.Drawing.Point(4, 22)
        Me.TabDireccion.Name = "TabDireccion"
        Me.TabDireccion.Padding = New System.Windows.Forms.Padding(4)
        Me.TabDireccion.Size = New System.Drawing.Size(827, 351)
        Me.TabDireccion.TabIndex = 5
        Me.TabDireccion.Text = "Dirección"
        Me.TabDireccion.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabDireccionPrincipal)
        Me.TabControl1.Controls.Add(Me.TabDireccion2)
        Me.TabControl1.Location = New System.Drawing.Point(4, 5)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(816, 339)
        Me.TabControl1.TabIndex = 51
        '
        'TabDireccionPrincipal
        '
        Me.TabDireccionPrincipal.Controls.Add(Me.GrDireccion)
        Me.TabDireccionPrincipal.Location = New System.Drawing.Point(4, 22)
        Me.TabDireccionPrincipal.Name = "TabDireccionPrincipal"
        Me.TabDireccionPrincipal.Padding = New System.Windows.Forms.Padding(3)
        Me.TabDireccionPrincipal.Size = New System.Drawing.Size(808, 313)
        Me.TabDireccionPrincipal.TabIndex = 0
        Me.TabDireccionPrincipal.Text = "Dirección principal"
        Me.TabDireccionPrincipal.UseVisualStyleBackColor = True
        '
        'GrDireccion
        '
        Me.GrDireccion.Controls.Add(Me.SL_Idioma)
        Me.GrDireccion.Controls.Add(Me.LIdioma)
        Me.GrDireccion.Controls.Add(Me.BProvincia)
        Me.GrDireccion.Controls.Add(Me.BPais)
        Me.GrDireccion.Controls.Add(Me.TextBox35)
        Me.GrDireccion.Controls.Add(Me.Label145)
        Me.GrDireccion.Controls.Add(Me.tdato_40)
        Me.GrDireccion.Controls.Add(Me.TextBox3)
        Me.GrDireccion.Controls.Add(Me.BRuta)
        Me.GrDireccion.Controls.Add(Me.Label98)
        Me.GrDireccion.Controls.Add(Me.Label42)
        Me.GrDireccion.Controls.Add(Me.FrNuestroCodigo)
        Me.GrDireccion.Controls.Add(Me.Label37)
        Me.GrDireccion.Controls.Add(Me.TDato_30)
        Me.GrDireccion.Controls.Add(Me.TRuta)
        Me.GrDireccion.Controls.Add(Me.TPais)
        Me.GrDireccion.Controls.Add(Me.TDato_29)
        Me.GrDireccion.Controls.Add(Me.TProvincia)
        Me.GrDireccion.Controls.Add(Me.BZonaNielsen)
        Me.GrDireccion.Controls.Add(Me.TDato_28)
        Me.GrDireccion.Controls.Add(Me.TZonaNielsen)
        Me.GrDireccion.Controls.Add(Me.BZona)
        Me.GrDireccion.Controls.Add(Me.TSigla)
        Me.GrDireccion.Controls.Add(Me.TZona)
        Me.GrDireccion.Controls.Add(Me.TDato_25)
        Me.GrDireccion.Controls.Add(Me.TDato_24)
        Me.GrDireccion.Controls.Add(Me.TDato_6)
        Me.GrDireccion.Controls.Add(Me.BEMail_25)
        Me.GrDireccion.Controls.Add(Me.TDato_60)
        Me.GrDireccion.Controls.Add(Me.BWWW)
        Me.GrDireccion.Controls.Add(Me.TPaisNombre)
        Me.GrDireccion.Controls.Add(Me.TDato_8)
        Me.GrDireccion.Controls.Add(Me.TDato_93)
        Me.GrDireccion.Controls.Add(Me.Label94)
        Me.GrDireccion.Controls.Add(Me.TDato_61)
        Me.GrDireccion.Controls.Add(Me.TDato_62)
        Me.GrDireccion.Controls.Add(Me.Label14)
        Me.GrDireccion.Controls.Add(Me.TDato_63)
        Me.GrDireccion.Controls.Add(Me.Label13)
        Me.GrDireccion.Controls.Add(Me.TDato_7)
        Me.GrDireccion.Controls.Add(Me.Label8)
        Me.GrDireccion.Controls.Add(Me.Label9)
        Me.GrDireccion.Controls.Add(Me.TProvinciaNombre)
        Me.GrDireccion.Controls.Add(Me.Label10)
        Me.GrDireccion.Controls.Add(Me.Label31)
        Me.GrDireccion.Controls.Add(Me.Label11)
        Me.GrDireccion.Controls.Add(Me.Label25)
        Me.GrDireccion.Controls.Add(Me.Label26)
        Me.GrDireccion.Controls.Add(Me.Label30)
        Me.GrDireccion.Controls.Add(Me.Label29)
        Me.GrDireccion.Controls.Add(Me.Label32)
        Me.GrDireccion.Controls.Add(Me.Label7)
        Me.GrDireccion.Controls.Add(Me.Label62)
        Me.GrDireccion.Controls.Add(Me.Label63)
        Me.GrDireccion.Controls.Add(Me.Label64)
        Me.GrDireccion.Controls.Add(Me.Label65)
        Me.GrDireccion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrDireccion.Location = New System.Drawing.Point(3, 3)
        Me.GrDireccion.Name = "GrDireccion"
        Me.GrDireccion.Size = New System.Drawing.Size(802, 307)
        Me.GrDireccion.TabIndex = 0
        Me.GrDireccion.TabStop = False
        '
        'SL_Idioma
        '
        Me.SL_Idioma.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SL_Idioma.Location = New System.Drawing.Point(366, 109)
        Me.SL_Idioma.Name = "SL_Idioma"
        Me.SL_Idioma.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.SL_Idioma.Properties.PopupView = Me.GridView7
        Me.SL_Idioma.Size = New System.Drawing.Size(430, 20)
        Me.SL_Idioma.TabIndex = 52
        Me.SL_Idioma.Tag = "T.Idioma"
        '
        'GridView7
        '
        Me.GridView7.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView7.Name = "GridView7"
        Me.GridView7.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView7.OptionsView.ShowGroupPanel = False
        '
        'LIdioma
        '
        Me.LIdioma.AutoSize = True
        Me.LIdioma.BackColor = System.Drawing.Color.Transparent
        Me.LIdioma.Cursor = System.Windows.Forms.Cursors.Default
        Me.LIdioma.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LIdioma.Location = New System.Drawing.Point(323, 112)
        Me.LIdioma.Name = "LIdioma"
        Me.LIdioma.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LIdioma.Size = New System.Drawing.Size(38, 13)
        Me.LIdioma.TabIndex = 51
        Me.LIdioma.Text = "Idioma"
        '
        'BProvincia
        '
        Me.BProvincia.BackColor = System.Drawing.SystemColors.Control
        Me.BProvincia.Cursor = System.Windows.Forms.Cursors.Default
        Me.BProvincia.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BProvincia.Location = New System.Drawing.Point(134, 87)
        Me.BProvincia.Name = "BProvincia"
        Me.BProvincia.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BProvincia.Size = New System.Drawing.Size(33, 21)
        Me.BProvincia.TabIndex = 21
        Me.BProvincia.TabStop = False
        Me.BProvincia.Text = "..."
        Me.BProvincia.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BProvincia.UseVisualStyleBackColor = False
        '
        'BPais
        '
        Me.BPais.BackColor = System.Drawing.SystemColors.Control
        Me.BPais.Cursor = System.Windows.Forms.Cursors.Default
        Me.BPais.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BPais.Location = New System.Drawing.Point(413, 87)
        Me.BPais.Name = "BPais"
        Me.BPais.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BPais.Size = New System.Drawing.Size(33, 21)
        Me.BPais.TabIndex = 24
        Me.BPais.TabStop = False
        Me.BPais.Text = "..."
        Me.BPais.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BPais.UseVisualStyleBackColor = False
        '
        'TextBox35
        '
        Me.TextBox35.AcceptsReturn = True
        Me.TextBox35.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox35.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBox35.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextBox35.Location = New System.Drawing.Point(537, 252)
        Me.TextBox35.MaxLength = 0
        Me.TextBox35.Name = "TextBox35"
        Me.TextBox35.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox35.Size = New System.Drawing.Size(113, 20)
        Me.TextBox35.TabIndex = 50
        Me.TextBox35.Tag = "T.APDO_CORREOS"
        '
        'Label145
        '
        Me.Label145.AutoSize = True
        Me.Label145.BackColor = System.Drawing.Color.Transparent
        Me.Label145.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label145.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label145.Location = New System.Drawing.Point(465, 255)
        Me.Label145.Name = "Label145"
        Me.Label145.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label145.Size = New System.Drawing.Size(70, 13)
        Me.Label145.TabIndex = 49
        Me.Label145.Text = "Apdo.correos"
        '
        'tdato_40
        '
        Me.tdato_40.AcceptsReturn = True
        Me.tdato_40.BackColor = System.Drawing.SystemColors.Window
        Me.tdato_40.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tdato_40.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tdato_40.Location = New System.Drawing.Point(248, 249)
        Me.tdato_40.MaxLength = 0
        Me.tdato_40.Name = "tdato_40"
        Me.tdato_40.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tdato_40.Size = New System.Drawing.Size(49, 20)
        Me.tdato_40.TabIndex = 13
        Me.tdato_40.Tag = "T.ORDEN_RUTA"
        '
        'TextBox3
        '
        Me.TextBox3.AcceptsReturn = True
        Me.TextBox3.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBox3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextBox3.Location = New System.Drawing.Point(514, 177)
        Me.TextBox3.MaxLength = 0
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox3.Size = New System.Drawing.Size(93, 20)
        Me.TextBox3.TabIndex = 44
        Me.TextBox3.Tag = "T.TFNO_MOVIL"
        '
        'BRuta
        '
        Me.BRuta.BackColor = System.Drawing.SystemColors.Control
        Me.BRuta.Cursor = System.Windows.Forms.Cursors.Default
        Me.BRuta.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BRuta.Location = New System.Drawing.Point(141, 249)
        Me.BRuta.Name = "BRuta"
        Me.BRuta.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BRuta.Size = New System.Drawing.Size(33, 21)
        Me.BRuta.TabIndex = 9
        Me.BRuta.TabStop = False
        Me.BRuta.Text = "..."
        Me.BRuta.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BRuta.UseVisualStyleBackColor = False
        '
        'Label98
        '
        Me.Label98.AutoSize = True
        Me.Label98.BackColor = System.Drawing.Color.Transparent
        Me.Label98.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label98.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label98.Location = New System.Drawing.Point(476, 180)
        Me.Label98.Name = "Label98"
        Me.Label98.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label98.Size = New System.Drawing.Size(32, 13)
        Me.Label98.TabIndex = 43
        Me.Label98.Text = "Móvil"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.BackColor = System.Drawing.Color.Transparent
        Me.Label42.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label42.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label42.Location = New System.Drawing.Point(185, 252)
        Me.Label42.Name = "Label42"
        Me.Label42.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label42.Size = New System.Drawing.Size(57, 13)
        Me.Label42.TabIndex = 11
        Me.Label42.Text = "Orden ruta"
        '
        'FrNuestroCodigo
        '
        Me.FrNuestroCodigo.BackColor = System.Drawing.Color.Transparent
        Me.FrNuestroCodigo.Controls.Add(Me.tdato_53)
        Me.FrNuestroCodigo.Controls.Add(Me.tdato_52)
        Me.FrNuestroCodigo.Controls.Add(Me.tdato_45)
        Me.FrNuestroCodigo.Controls.Add(Me.Label55)
        Me.FrNuestroCodigo.Controls.Add(Me.Label54)
        Me.FrNuestroCodigo.Controls.Add(Me.Label47)
        Me.FrNuestroCodigo.ForeColor = System.Drawing.SystemColors.Highlight
        Me.FrNuestroCodigo.Location = New System.Drawing.Point(188, 198)
        Me.FrNuestroCodigo.Name = "FrNuestroCodigo"
        Me.FrNuestroCodigo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrNuestroCodigo.Size = New System.Drawing.Size(462, 47)
        Me.FrNuestroCodigo.TabIndex = 0
        Me.FrNuestroCodigo.TabStop = False
        Me.FrNuestroCodigo.Text = "Nuestro código para el tercero"
        '
        'tdato_53
        '
        Me.tdato_53.AcceptsReturn = True
        Me.tdato_53.BackColor = System.Drawing.SystemColors.Window
        Me.tdato_53.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tdato_53.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tdato_53.Location = New System.Drawing.Point(400, 17)
        Me.tdato_53.MaxLength = 0
        Me.tdato_53.Name = "tdato_53"
        Me.tdato_53.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tdato_53.Size = New System.Drawing.Size(51, 20)
        Me.tdato_53.TabIndex = 5
        Me.tdato_53.Tag = "T.NC_SECCION"
        '
        'tdato_52
        '
        Me.tdato_52.AcceptsReturn = True
        Me.tdato_52.BackColor = System.Drawing.SystemColors.Window
        Me.tdato_52.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tdato_52.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tdato_52.Location = New System.Drawing.Point(295, 17)
        Me.tdato_52.MaxLength = 0
        Me.tdato_52.Name = "tdato_52"
        Me.tdato_52.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tdato_52.Size = New System.Drawing.Size(55, 20)
        Me.tdato_52.TabIndex = 3
        Me.tdato_52.Tag = "T.NC_CENTRO"
        '
        'tdato_45
        '
        Me.tdato_45.AcceptsReturn = True
        Me.tdato_45.BackColor = System.Drawing.SystemColors.Window
        Me.tdato_45.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tdato_45.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tdato_45.Location = New System.Drawing.Point(133, 17)
        Me.tdato_45.MaxLength = 0
        Me.tdato_45.Name = "tdato_45"
        Me.tdato_45.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tdato_45.Size = New System.Drawing.Size(117, 20)
        Me.tdato_45.TabIndex = 1
        Me.tdato_45.Tag = "T.NUESTRO_CODIGO"
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.BackColor = System.Drawing.Color.Transparent
        Me.Label55.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label55.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label55.Location = New System.Drawing.Point(353, 20)
        Me.Label55.Name = "Label55"
        Me.Label55.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label55.Size = New System.Drawing.Size(46, 13)
        Me.Label55.TabIndex = 4
        Me.Label55.Text = "Sección"
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.BackColor = System.Drawing.Color.Transparent
        Me.Label54.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label54.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label54.Location = New System.Drawing.Point(254, 20)
        Me.Label54.Name = "Label54"
        Me.Label54.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label54.Size = New System.Drawing.Size(38, 13)
        Me.Label54.TabIndex = 2
        Me.Label54.Text = "Centro"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.BackColor = System.Drawing.Color.Transparent
        Me.Label47.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label47.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label47.Location = New System.Drawing.Point(4, 20)
        Me.Label47.Name = "Label47"
        Me.Label47.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label47.Size = New System.Drawing.Size(123, 13)
        Me.Label47.TabIndex = 0
        Me.Label47.Text = "Ref. de nuestra empresa"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.BackColor = System.Drawing.Color.Transparent
        Me.Label37.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label37.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label37.Location = New System.Drawing.Point(7, 252)
        Me.Label37.Name = "Label37"
        Me.Label37.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label37.Size = New System.Drawing.Size(30, 13)
        Me.Label37.TabIndex = 7
        Me.Label37.Text = "Ruta"
        '
        'TRuta
        '
        Me.TRuta.AcceptsReturn = True
        Me.TRuta.BackColor = System.Drawing.SystemColors.Window
        Me.TRuta.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TRuta.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TRuta.Location = New System.Drawing.Point(79, 249)
        Me.TRuta.MaxLength = 0
        Me.TRuta.Name = "TRuta"
        Me.TRuta.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TRuta.Size = New System.Drawing.Size(61, 20)
        Me.TRuta.TabIndex = 8
        Me.TRuta.Tag = "T.RUTA"
        '
        'TPais
        '
        Me.TPais.AcceptsReturn = True
        Me.TPais.BackColor = System.Drawing.SystemColors.Window
        Me.TPais.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TPais.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TPais.Location = New System.Drawing.Point(366, 87)
        Me.TPais.MaxLength = 0
        Me.TPais.Name = "TPais"
        Me.TPais.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TPais.Size = New System.Drawing.Size(47, 20)
        Me.TPais.TabIndex = 23
        Me.TPais.Tag = "T.COD_PAIS"
        '
        'TProvincia
        '
        Me.TProvincia.AcceptsReturn = True
        Me.TProvincia.BackColor = System.Drawing.SystemColors.Window
        Me.TProvincia.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TProvincia.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TProvincia.Location = New System.Drawing.Point(79, 87)
        Me.TProvincia.MaxLength = 0
        Me.TProvincia.Name = "TProvincia"
        Me.TProvincia.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TProvincia.Size = New System.Drawing.Size(55, 20)
        Me.TProvincia.TabIndex = 20
        Me.TProvincia.Tag = "T.COD_PROVINCIA"
        '
        'BEMail_25
        '
        Me.BEMail_25.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BEMail_25.BackColor = System.Drawing.SystemColors.Control
        Me.BEMail_25.Cursor = System.Windows.Forms.Cursors.Default
        Me.BEMail_25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BEMail_25.Image = CType(resources.GetObject("BEMail_25.Image"), System.Drawing.Image)
        Me.BEMail_25.Location = New System.Drawing.Point(765, 155)
        Me.BEMail_25.Name = "BEMail_25"
        Me.BEMail_25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BEMail_25.Size = New System.Drawing.Size(33, 21)
        Me.BEMail_25.TabIndex = 30
        Me.BEMail_25.TabStop = False
        Me.BEMail_25.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BEMail_25.UseVisualStyleBackColor = False
        '
        'BWWW
        '
        Me.BWWW.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BWWW.BackColor = System.Drawing.SystemColors.Control
        Me.BWWW.Cursor = System.Windows.Forms.Cursors.Default
        Me.BWWW.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BWWW.Image = CType(resources.GetObject("BWWW.Image"), System.Drawing.Image)
        Me.BWWW.Location = New System.Drawing.Point(765, 134)
        Me.BWWW.Name = "BWWW"
        Me.BWWW.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BWWW.Size = New System.Drawing.Size(33, 21)
        Me.BWWW.TabIndex = 29
        Me.BWWW.TabStop = False
        Me.BWWW.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BWWW.UseVisualStyleBackColor = False
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.BackColor = System.Drawing.Color.Transparent
        Me.Label32.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label32.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label32.Location = New System.Drawing.Point(6, 10)
        Me.Label32.Name = "Label32"
        Me.Label32.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label32.Size = New System.Drawing.Size(30, 13)
        Me.Label32.TabIndex = 0
        Me.Label32.Text = "Sigla"
        '
        'TabDireccion2
        '
        Me.TabDireccion2.Controls.Add(Me.GroupBox6)
        Me.TabDireccion2.Location = New System.Drawing.Point(4, 22)
        Me.TabDireccion2.Name = "TabDireccion2"
        Me.TabDireccion2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabDireccion2.Size = New System.Drawing.Size(808, 313)
        Me.TabDireccion2.TabIndex = 1
        Me.TabDireccion2.Text = "Dirección fiscal"
        Me.TabDireccion2.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.TSigla2)
        Me.GroupBox6.Controls.Add(Me.TextBox28)
        Me.GroupBox6.Controls.Add(Me.TextBox29)
        Me.GroupBox6.Controls.Add(Me.Label170)
        Me.GroupBox6.Controls.Add(Me.Label171)
        Me.GroupBox6.Controls.Add(Me.Label161)
        Me.GroupBox6.Controls.Add(Me.TDir2Nombre)
        Me.GroupBox6.Controls.Add(Me.Label139)
        Me.GroupBox6.Controls.Add(Me.BDir2CodProvincia)
        Me.GroupBox6.Controls.Add(Me.BDir2CodPais)
        Me.GroupBox6.Controls.Add(Me.TDir2CodPais)
        Me.GroupBox6.Controls.Add(Me.TDir2CodProvincia)
        Me.GroupBox6.Controls.Add(Me.TDir2L1)
        Me.GroupBox6.Controls.Add(Me.TDir2Pais)
        Me.GroupBox6.Controls.Add(Me.TDir2Localidad)
        Me.GroupBox6.Controls.Add(Me.TDir2L2)
        Me.GroupBox6.Controls.Add(Me.TDir2CdPostal)
        Me.GroupBox6.Controls.Add(Me.Label178)
        Me.GroupBox6.Controls.Add(Me.Label179)
        Me.GroupBox6.Controls.Add(Me.TDir2Provincia)
        Me.GroupBox6.Controls.Add(Me.Label180)
        Me.GroupBox6.Controls.Add(Me.Label182)
        Me.GroupBox6.Controls.Add(Me.Label188)
        Me.GroupBox6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox6.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(802, 307)
        Me.GroupBox6.TabIndex = 0
        Me.GroupBox6.TabStop = False
        '
        'TSigla2
        '
        Me.TSigla2.AcceptsReturn = True
        Me.TSigla2.BackColor = System.Drawing.SystemColors.Window
        Me.TSigla2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TSigla2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TSigla2.Location = New System.Drawing.Point(79, 48)
        Me.TSigla2.MaxLength = 0
        Me.TSigla2.Name = "TSigla2"
        Me.TSigla2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TSigla2.Size = New System.Drawing.Size(41, 20)
        Me.TSigla2.TabIndex = 4
        Me.TSigla2.Tag = "T.DIR2_SIGLA"

    End Sub

End Class
End Namespace
