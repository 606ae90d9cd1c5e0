Namespace StrTrazabilidad
Partial Class FTercerosCentro
    Inherits System.Windows.Forms.Form

#Region "Código generado por el Diseñador de Windows Forms "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart4()
		Me.BComInterno.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.BComInterno.UseVisualStyleBackColor = False
		Me.ChDato_0.AutoSize = True
		Me.ChDato_0.BackColor = System.Drawing.Color.Transparent
		Me.ChDato_0.Cursor = System.Windows.Forms.Cursors.Default
		Me.ChDato_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ChDato_0.Location = New System.Drawing.Point(16, 200)
		Me.ChDato_0.Name = "ChDato_0"
		Me.ChDato_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ChDato_0.Size = New System.Drawing.Size(117, 17)
		Me.ChDato_0.TabIndex = 15
		Me.ChDato_0.Tag = "C.CH_CONTROL_ENVASES"
		Me.ChDato_0.Text = "Control de envases"
		Me.ChDato_0.UseVisualStyleBackColor = False
		Me.BTipoFacturacion.BackColor = System.Drawing.SystemColors.Control
		Me.BTipoFacturacion.Cursor = System.Windows.Forms.Cursors.Default
		Me.BTipoFacturacion.ForeColor = System.Drawing.SystemColors.ControlText
		Me.BTipoFacturacion.Location = New System.Drawing.Point(146, 19)
		Me.BTipoFacturacion.Name = "BTipoFacturacion"
		Me.BTipoFacturacion.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.BTipoFacturacion.Size = New System.Drawing.Size(33, 21)
		Me.BTipoFacturacion.TabIndex = 21
		Me.BTipoFacturacion.TabStop = False
		Me.BTipoFacturacion.Text = "..."
		Me.BTipoFacturacion.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.BTipoFacturacion.UseVisualStyleBackColor = False
		Me.Label45.AutoSize = True
		Me.Label45.BackColor = System.Drawing.Color.Transparent
		Me.Label45.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label45.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Label45.Location = New System.Drawing.Point(13, 22)
		Me.Label45.Name = "Label45"
		Me.Label45.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label45.Size = New System.Drawing.Size(84, 13)
		Me.Label45.TabIndex = 0
		Me.Label45.Text = "Tipo facturación"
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
		Me.Frame3.Location = New System.Drawing.Point(216, 81)
		Me.Frame3.Name = "Frame3"
		Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame3.Size = New System.Drawing.Size(241, 105)
		Me.Frame3.TabIndex = 8
		Me.Frame3.TabStop = False
		Me.Frame3.Text = "Formatos específicos"
		Me.BFmtTarifa.BackColor = System.Drawing.SystemColors.Control
		Me.BFmtTarifa.Cursor = System.Windows.Forms.Cursors.Default
		Me.BFmtTarifa.ForeColor = System.Drawing.SystemColors.ControlText
		Me.BFmtTarifa.Location = New System.Drawing.Point(202, 79)
		Me.BFmtTarifa.Name = "BFmtTarifa"
		Me.BFmtTarifa.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.BFmtTarifa.Size = New System.Drawing.Size(33, 21)
		Me.BFmtTarifa.TabIndex = 11
		Me.BFmtTarifa.TabStop = False
		Me.BFmtTarifa.Text = "..."
		Me.BFmtTarifa.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.BFmtTarifa.UseVisualStyleBackColor = False
		Me.BFmtFraV.BackColor = System.Drawing.SystemColors.Control
		Me.BFmtFraV.Cursor = System.Windows.Forms.Cursors.Default
		Me.BFmtFraV.ForeColor = System.Drawing.SystemColors.ControlText
		Me.BFmtFraV.Location = New System.Drawing.Point(202, 58)
		Me.BFmtFraV.Name = "BFmtFraV"
		Me.BFmtFraV.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.BFmtFraV.Size = New System.Drawing.Size(33, 21)
		Me.BFmtFraV.TabIndex = 8
		Me.BFmtFraV.TabStop = False
		Me.BFmtFraV.Text = "..."
		Me.BFmtFraV.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.BFmtFraV.UseVisualStyleBackColor = False
		Me.BFmtAlbVII.BackColor = System.Drawing.SystemColors.Control
		Me.BFmtAlbVII.Cursor = System.Windows.Forms.Cursors.Default
		Me.BFmtAlbVII.ForeColor = System.Drawing.SystemColors.ControlText
		Me.BFmtAlbVII.Location = New System.Drawing.Point(202, 37)
		Me.BFmtAlbVII.Name = "BFmtAlbVII"
		Me.BFmtAlbVII.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.BFmtAlbVII.Size = New System.Drawing.Size(33, 21)
		Me.BFmtAlbVII.TabIndex = 5
		Me.BFmtAlbVII.TabStop = False
		Me.BFmtAlbVII.Text = "..."
		Me.BFmtAlbVII.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.BFmtAlbVII.UseVisualStyleBackColor = False
		Me.BFmtAlbV.BackColor = System.Drawing.SystemColors.Control
		Me.BFmtAlbV.Cursor = System.Windows.Forms.Cursors.Default
		Me.BFmtAlbV.ForeColor = System.Drawing.SystemColors.ControlText
		Me.BFmtAlbV.Location = New System.Drawing.Point(202, 16)
		Me.BFmtAlbV.Name = "BFmtAlbV"
		Me.BFmtAlbV.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.BFmtAlbV.Size = New System.Drawing.Size(33, 21)
		Me.BFmtAlbV.TabIndex = 2
		Me.BFmtAlbV.TabStop = False
		Me.BFmtAlbV.Text = "..."
		Me.BFmtAlbV.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.BFmtAlbV.UseVisualStyleBackColor = False
		Me.TFmtTarifa.AcceptsReturn = True
		Me.TFmtTarifa.BackColor = System.Drawing.SystemColors.Window
		Me.TFmtTarifa.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TFmtTarifa.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TFmtTarifa.Location = New System.Drawing.Point(124, 79)
		Me.TFmtTarifa.MaxLength = 0
		Me.TFmtTarifa.Name = "TFmtTarifa"
		Me.TFmtTarifa.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TFmtTarifa.Size = New System.Drawing.Size(77, 20)
		Me.TFmtTarifa.TabIndex = 10
		Me.TFmtTarifa.Tag = "C.FORM_TARIFA"
		Me.TFmtFraV.AcceptsReturn = True
		Me.TFmtFraV.BackColor = System.Drawing.SystemColors.Window
		Me.TFmtFraV.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TFmtFraV.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TFmtFraV.Location = New System.Drawing.Point(124, 58)
		Me.TFmtFraV.MaxLength = 0
		Me.TFmtFraV.Name = "TFmtFraV"
		Me.TFmtFraV.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TFmtFraV.Size = New System.Drawing.Size(77, 20)
		Me.TFmtFraV.TabIndex = 7
		Me.TFmtFraV.Tag = "C.FORM_FRAV"
		Me.TFmtAlbVII.AcceptsReturn = True
		Me.TFmtAlbVII.BackColor = System.Drawing.SystemColors.Window
		Me.TFmtAlbVII.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TFmtAlbVII.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TFmtAlbVII.Location = New System.Drawing.Point(124, 37)
		Me.TFmtAlbVII.MaxLength = 0
		Me.TFmtAlbVII.Name = "TFmtAlbVII"
		Me.TFmtAlbVII.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TFmtAlbVII.Size = New System.Drawing.Size(77, 20)
		Me.TFmtAlbVII.TabIndex = 4
		Me.TFmtAlbVII.Tag = "C.FORM_ALBV_II"
		Me.TFmtAlbV.AcceptsReturn = True
		Me.TFmtAlbV.BackColor = System.Drawing.SystemColors.Window
		Me.TFmtAlbV.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TFmtAlbV.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TFmtAlbV.Location = New System.Drawing.Point(124, 16)
		Me.TFmtAlbV.MaxLength = 0
		Me.TFmtAlbV.Name = "TFmtAlbV"
		Me.TFmtAlbV.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TFmtAlbV.Size = New System.Drawing.Size(77, 20)
		Me.TFmtAlbV.TabIndex = 1
		Me.TFmtAlbV.Tag = "C.FORM_ALBV"
		Me.Label53.AutoSize = True
		Me.Label53.BackColor = System.Drawing.Color.Transparent
		Me.Label53.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label53.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Label53.Location = New System.Drawing.Point(12, 82)
		Me.Label53.Name = "Label53"
		Me.Label53.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label53.Size = New System.Drawing.Size(75, 13)
		Me.Label53.TabIndex = 9
		Me.Label53.Text = "Formato Tarifa"
		Me.Label52.AutoSize = True
		Me.Label52.BackColor = System.Drawing.Color.Transparent
		Me.Label52.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label52.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Label52.Location = New System.Drawing.Point(12, 61)
		Me.Label52.Name = "Label52"
		Me.Label52.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label52.Size = New System.Drawing.Size(84, 13)
		Me.Label52.TabIndex = 6
		Me.Label52.Text = "Formato Factura"
		Me.Label51.AutoSize = True
		Me.Label51.BackColor = System.Drawing.Color.Transparent
		Me.Label51.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label51.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Label51.Location = New System.Drawing.Point(12, 40)
		Me.Label51.Name = "Label51"
		Me.Label51.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label51.Size = New System.Drawing.Size(104, 13)
		Me.Label51.TabIndex = 3
		Me.Label51.Text = "Fmt. albarán iva incl."
		Me.Label50.AutoSize = True
		Me.Label50.BackColor = System.Drawing.Color.Transparent
		Me.Label50.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label50.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Label50.Location = New System.Drawing.Point(12, 19)
		Me.Label50.Name = "Label50"
		Me.Label50.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label50.Size = New System.Drawing.Size(84, 13)
		Me.Label50.TabIndex = 0
		Me.Label50.Text = "Formato Albarán"
		Me.Label34.AutoSize = True
		Me.Label34.BackColor = System.Drawing.Color.Transparent
		Me.Label34.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label34.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Label34.Location = New System.Drawing.Point(219, 23)
		Me.Label34.Name = "Label34"
		Me.Label34.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label34.Size = New System.Drawing.Size(81, 13)
		Me.Label34.TabIndex = 3
		Me.Label34.Text = "Régimen de iva"
		Me.TabEdi.Controls.Add(Me.FrEdi)
		Me.TabEdi.Location = New System.Drawing.Point(4, 22)
		Me.TabEdi.Name = "TabEdi"
		Me.TabEdi.Padding = New System.Windows.Forms.Padding(3)
		Me.TabEdi.Size = New System.Drawing.Size(694, 348)
		Me.TabEdi.TabIndex = 1
		Me.TabEdi.Text = "EDI"
		Me.TabEdi.UseVisualStyleBackColor = True
		Me.FrEdi.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.FrEdi.BackColor = System.Drawing.Color.Transparent
		Me.FrEdi.Controls.Add(Me.tdato_95)
		Me.FrEdi.Controls.Add(Me.tdato_94)
		Me.FrEdi.Controls.Add(Me.Frame6)
		Me.FrEdi.Controls.Add(Me.Frame5)
		Me.FrEdi.Controls.Add(Me.tdato_68)
		Me.FrEdi.Controls.Add(Me.tdato_67)
		Me.FrEdi.Controls.Add(Me.tdato_66)
		Me.FrEdi.Controls.Add(Me.tdato_34)
		Me.FrEdi.Controls.Add(Me.Label96)
		Me.FrEdi.Controls.Add(Me.Label95)
		Me.FrEdi.Controls.Add(Me.Label70)
		Me.FrEdi.Controls.Add(Me.Label69)
		Me.FrEdi.Controls.Add(Me.Label68)
		Me.FrEdi.Controls.Add(Me.Label36)
		Me.FrEdi.ForeColor = System.Drawing.SystemColors.ControlText
		Me.FrEdi.Location = New System.Drawing.Point(6, 6)
		Me.FrEdi.Name = "FrEdi"
		Me.FrEdi.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.FrEdi.Size = New System.Drawing.Size(682, 336)
		Me.FrEdi.TabIndex = 0
		Me.FrEdi.TabStop = False
		Me.tdato_95.AcceptsReturn = True
		Me.tdato_95.BackColor = System.Drawing.SystemColors.Window
		Me.tdato_95.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.tdato_95.ForeColor = System.Drawing.SystemColors.WindowText
		Me.tdato_95.Location = New System.Drawing.Point(156, 130)
		Me.tdato_95.MaxLength = 0
		Me.tdato_95.Name = "tdato_95"
		Me.tdato_95.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.tdato_95.Size = New System.Drawing.Size(89, 20)
		Me.tdato_95.TabIndex = 11
		Me.tdato_95.Tag = "T.EDI_TerceroDesglose"
		Me.tdato_94.AcceptsReturn = True
		Me.tdato_94.BackColor = System.Drawing.SystemColors.Window
		Me.tdato_94.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.tdato_94.ForeColor = System.Drawing.SystemColors.WindowText
		Me.tdato_94.Location = New System.Drawing.Point(104, 97)
		Me.tdato_94.MaxLength = 0
		Me.tdato_94.Name = "tdato_94"
		Me.tdato_94.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.tdato_94.Size = New System.Drawing.Size(141, 20)
		Me.tdato_94.TabIndex = 9
		Me.tdato_94.Tag = "C.EDI_EmisorPago_EAN"
		Me.Frame6.BackColor = System.Drawing.Color.Transparent
		Me.Frame6.Controls.Add(Me.tdato_76)
		Me.Frame6.Controls.Add(Me.tdato_64)
		Me.Frame6.Controls.Add(Me.Label78)
		Me.Frame6.Controls.Add(Me.Label66)
		Me.Frame6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
		Me.Frame6.Location = New System.Drawing.Point(251, 189)
		Me.Frame6.Name = "Frame6"
		Me.Frame6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame6.Size = New System.Drawing.Size(321, 63)
		Me.Frame6.TabIndex = 13
		Me.Frame6.TabStop = False
		Me.Frame6.Text = "EDI: Datos del receptor de la mercancía"
		Me.tdato_76.AcceptsReturn = True
		Me.tdato_76.BackColor = System.Drawing.SystemColors.Window
		Me.tdato_76.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.tdato_76.ForeColor = System.Drawing.SystemColors.WindowText
		Me.tdato_76.Location = New System.Drawing.Point(128, 37)
		Me.tdato_76.MaxLength = 0
		Me.tdato_76.Name = "tdato_76"
		Me.tdato_76.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.tdato_76.Size = New System.Drawing.Size(185, 20)
		Me.tdato_76.TabIndex = 3
		Me.tdato_76.Tag = "C.EDI_RecMerc_Nif"
		Me.tdato_64.AcceptsReturn = True
		Me.tdato_64.BackColor = System.Drawing.SystemColors.Window
		Me.tdato_64.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.tdato_64.ForeColor = System.Drawing.SystemColors.WindowText
		Me.tdato_64.Location = New System.Drawing.Point(128, 16)
		Me.tdato_64.MaxLength = 0
		Me.tdato_64.Name = "tdato_64"
		Me.tdato_64.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.tdato_64.Size = New System.Drawing.Size(185, 20)
		Me.tdato_64.TabIndex = 1
		Me.tdato_64.Tag = "C.EDI_EanReceptorMercancia"
		Me.Label78.AutoSize = True
		Me.Label78.BackColor = System.Drawing.Color.Transparent
		Me.Label78.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label78.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Label78.Location = New System.Drawing.Point(6, 40)
		Me.Label78.Name = "Label78"
		Me.Label78.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label78.Size = New System.Drawing.Size(116, 13)
		Me.Label78.TabIndex = 2
		Me.Label78.Text = "Nif receptor mercancía"
		Me.Label66.AutoSize = True
		Me.Label66.BackColor = System.Drawing.Color.Transparent
		Me.Label66.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label66.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Label66.Location = New System.Drawing.Point(4, 19)
		Me.Label66.Name = "Label66"
		Me.Label66.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label66.Size = New System.Drawing.Size(122, 13)
		Me.Label66.TabIndex = 0
		Me.Label66.Text = "Ean receptor mercancía"
		Me.Frame5.BackColor = System.Drawing.Color.Transparent
		Me.Frame5.Controls.Add(Me.TextBox65)
		Me.Frame5.Controls.Add(Me.Label206)
		Me.Frame5.Controls.Add(Me.tdato_75)
		Me.Frame5.Controls.Add(Me.tdato_74)
		Me.Frame5.Controls.Add(Me.tdato_73)
		Me.Frame5.Controls.Add(Me.tdato_72)
		Me.Frame5.Controls.Add(Me.tdato_71)
		Me.Frame5.Controls.Add(Me.tdato_70)
		Me.Frame5.Controls.Add(Me.tdato_65)
		Me.Frame5.Controls.Add(Me.Label77)
		Me.Frame5.Controls.Add(Me.Label76)
		Me.Frame5.Controls.Add(Me.Label75)
		Me.Frame5.Controls.Add(Me.Label74)
		Me.Frame5.Controls.Add(Me.Label73)
		Me.Frame5.Controls.Add(Me.Label72)
		Me.Frame5.Controls.Add(Me.Label67)
		Me.Frame5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
		Me.Frame5.Location = New System.Drawing.Point(251, 13)
		Me.Frame5.Name = "Frame5"
		Me.Frame5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame5.Size = New System.Drawing.Size(371, 170)
		Me.Frame5.TabIndex = 12
		Me.Frame5.TabStop = False
		Me.Frame5.Text = "EDI: DATOS DEL COMPRADOR"
		Me.TextBox65.AcceptsReturn = True
		Me.TextBox65.BackColor = System.Drawing.SystemColors.Window
		Me.TextBox65.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TextBox65.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TextBox65.Location = New System.Drawing.Point(325, 16)
		Me.TextBox65.MaxLength = 0
		Me.TextBox65.Name = "TextBox65"
		Me.TextBox65.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TextBox65.Size = New System.Drawing.Size(40, 20)
		Me.TextBox65.TabIndex = 17
		Me.TextBox65.Tag = "T.EDI_EanCompradorDpto"
		Me.Label206.AutoSize = True
		Me.Label206.BackColor = System.Drawing.Color.Transparent
		Me.Label206.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label206.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Label206.Location = New System.Drawing.Point(253, 19)
		Me.Label206.Name = "Label206"
		Me.Label206.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label206.Size = New System.Drawing.Size(74, 13)
		Me.Label206.TabIndex = 16
		Me.Label206.Text = "Departamento"
		Me.tdato_75.AcceptsReturn = True
		Me.tdato_75.BackColor = System.Drawing.SystemColors.Window
		Me.tdato_75.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.tdato_75.ForeColor = System.Drawing.SystemColors.WindowText
		Me.tdato_75.Location = New System.Drawing.Point(128, 142)
		Me.tdato_75.MaxLength = 0
		Me.tdato_75.Name = "tdato_75"
		Me.tdato_75.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.tdato_75.Size = New System.Drawing.Size(237, 20)
		Me.tdato_75.TabIndex = 13
		Me.tdato_75.Tag = "C.EDI_Compr_Nif"
		Me.tdato_74.AcceptsReturn = True
		Me.tdato_74.BackColor = System.Drawing.SystemColors.Window
		Me.tdato_74.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.tdato_74.ForeColor = System.Drawing.SystemColors.WindowText
		Me.tdato_74.Location = New System.Drawing.Point(128, 121)
		Me.tdato_74.MaxLength = 0
		Me.tdato_74.Name = "tdato_74"
		Me.tdato_74.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.tdato_74.Size = New System.Drawing.Size(237, 20)
		Me.tdato_74.TabIndex = 11
		Me.tdato_74.Tag = "C.EDI_Compr_CdPostal"
		Me.tdato_73.AcceptsReturn = True
		Me.tdato_73.BackColor = System.Drawing.SystemColors.Window
		Me.tdato_73.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.tdato_73.ForeColor = System.Drawing.SystemColors.WindowText
		Me.tdato_73.Location = New System.Drawing.Point(128, 100)
		Me.tdato_73.MaxLength = 0
		Me.tdato_73.Name = "tdato_73"
		Me.tdato_73.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.tdato_73.Size = New System.Drawing.Size(237, 20)
		Me.tdato_73.TabIndex = 9
		Me.tdato_73.Tag = "C.EDI_Compr_Ciudad"
		Me.tdato_72.AcceptsReturn = True
		Me.tdato_72.BackColor = System.Drawing.SystemColors.Window
		Me.tdato_72.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.tdato_72.ForeColor = System.Drawing.SystemColors.WindowText
		Me.tdato_72.Location = New System.Drawing.Point(128, 79)
		Me.tdato_72.MaxLength = 0
		Me.tdato_72.Name = "tdato_72"
		Me.tdato_72.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.tdato_72.Size = New System.Drawing.Size(237, 20)
		Me.tdato_72.TabIndex = 7
		Me.tdato_72.Tag = "C.EDI_Compr_Direccion"
		Me.tdato_71.AcceptsReturn = True
		Me.tdato_71.BackColor = System.Drawing.SystemColors.Window
		Me.tdato_71.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.tdato_71.ForeColor = System.Drawing.SystemColors.WindowText
		Me.tdato_71.Location = New System.Drawing.Point(128, 58)
		Me.tdato_71.MaxLength = 0
		Me.tdato_71.Name = "tdato_71"
		Me.tdato_71.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.tdato_71.Size = New System.Drawing.Size(237, 20)
		Me.tdato_71.TabIndex = 5
		Me.tdato_71.Tag = "C.EDI_Compr_RegMercantil"
		Me.tdato_70.AcceptsReturn = True
		Me.tdato_70.BackColor = System.Drawing.SystemColors.Window
		Me.tdato_70.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.tdato_70.ForeColor = System.Drawing.SystemColors.WindowText
		Me.tdato_70.Location = New System.Drawing.Point(128, 37)
		Me.tdato_70.MaxLength = 0
		Me.tdato_70.Name = "tdato_70"
		Me.tdato_70.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.tdato_70.Size = New System.Drawing.Size(237, 20)
		Me.tdato_70.TabIndex = 3
		Me.tdato_70.Tag = "C.EDI_Compr_RazonSocial"
		Me.tdato_65.AcceptsReturn = True
		Me.tdato_65.BackColor = System.Drawing.SystemColors.Window
		Me.tdato_65.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.tdato_65.ForeColor = System.Drawing.SystemColors.WindowText
		Me.tdato_65.Location = New System.Drawing.Point(128, 16)
		Me.tdato_65.MaxLength = 0
		Me.tdato_65.Name = "tdato_65"
		Me.tdato_65.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.tdato_65.Size = New System.Drawing.Size(119, 20)
		Me.tdato_65.TabIndex = 1
		Me.tdato_65.Tag = "C.EDI_EanComprador"
		Me.Label77.AutoSize = True
		Me.Label77.BackColor = System.Drawing.Color.Transparent
		Me.Label77.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label77.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Label77.Location = New System.Drawing.Point(8, 145)
		Me.Label77.Name = "Label77"
		Me.Label77.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label77.Size = New System.Drawing.Size(24, 13)
		Me.Label77.TabIndex = 12
		Me.Label77.Text = "NIF"
		Me.Label76.AutoSize = True
		Me.Label76.BackColor = System.Drawing.Color.Transparent
		Me.Label76.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label76.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Label76.Location = New System.Drawing.Point(8, 121)
		Me.Label76.Name = "Label76"
		Me.Label76.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label76.Size = New System.Drawing.Size(71, 13)
		Me.Label76.TabIndex = 10
		Me.Label76.Text = "Código postal"
		Me.Label75.AutoSize = True
		Me.Label75.BackColor = System.Drawing.Color.Transparent
		Me.Label75.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label75.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Label75.Location = New System.Drawing.Point(8, 100)
		Me.Label75.Name = "Label75"
		Me.Label75.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label75.Size = New System.Drawing.Size(40, 13)
		Me.Label75.TabIndex = 8
		Me.Label75.Text = "Ciudad"
		Me.Label74.AutoSize = True
		Me.Label74.BackColor = System.Drawing.Color.Transparent
		Me.Label74.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label74.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Label74.Location = New System.Drawing.Point(8, 82)
		Me.Label74.Name = "Label74"
		Me.Label74.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label74.Size = New System.Drawing.Size(52, 13)
		Me.Label74.TabIndex = 6
		Me.Label74.Text = "Dirección"
		Me.Label73.AutoSize = True
		Me.Label73.BackColor = System.Drawing.Color.Transparent
		Me.Label73.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label73.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Label73.Location = New System.Drawing.Point(8, 61)
		Me.Label73.Name = "Label73"
		Me.Label73.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label73.Size = New System.Drawing.Size(75, 13)
		Me.Label73.TabIndex = 4
		Me.Label73.Text = "Reg. mercantil"
		Me.Label72.AutoSize = True
		Me.Label72.BackColor = System.Drawing.Color.Transparent
		Me.Label72.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label72.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Label72.Location = New System.Drawing.Point(8, 40)
		Me.Label72.Name = "Label72"
		Me.Label72.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label72.Size = New System.Drawing.Size(68, 13)
		Me.Label72.TabIndex = 2
		Me.Label72.Text = "Razón social"
		Me.Label67.AutoSize = True
		Me.Label67.BackColor = System.Drawing.Color.Transparent
		Me.Label67.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label67.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Label67.Location = New System.Drawing.Point(8, 19)
		Me.Label67.Name = "Label67"
		Me.Label67.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label67.Size = New System.Drawing.Size(79, 13)
		Me.Label67.TabIndex = 0
		Me.Label67.Text = "Ean comprador"
		Me.tdato_68.AcceptsReturn = True
		Me.tdato_68.BackColor = System.Drawing.SystemColors.Window
		Me.tdato_68.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.tdato_68.ForeColor = System.Drawing.SystemColors.WindowText
		Me.tdato_68.Location = New System.Drawing.Point(104, 76)
		Me.tdato_68.MaxLength = 0
		Me.tdato_68.Name = "tdato_68"
		Me.tdato_68.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.tdato_68.Size = New System.Drawing.Size(141, 20)
		Me.tdato_68.TabIndex = 7
		Me.tdato_68.Tag = "C.EDI_EmisorPago_Nif"
		Me.tdato_67.AcceptsReturn = True
		Me.tdato_67.BackColor = System.Drawing.SystemColors.Window
		Me.tdato_67.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.tdato_67.ForeColor = System.Drawing.SystemColors.WindowText
		Me.tdato_67.Location = New System.Drawing.Point(104, 55)
		Me.tdato_67.MaxLength = 0
		Me.tdato_67.Name = "tdato_67"
		Me.tdato_67.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.tdato_67.Size = New System.Drawing.Size(141, 20)
		Me.tdato_67.TabIndex = 5
		Me.tdato_67.Tag = "C.EDI_EanReceptorFra"
		Me.tdato_66.AcceptsReturn = True
		Me.tdato_66.BackColor = System.Drawing.SystemColors.Window
		Me.tdato_66.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.tdato_66.ForeColor = System.Drawing.SystemColors.WindowText
		Me.tdato_66.Location = New System.Drawing.Point(104, 34)
		Me.tdato_66.MaxLength = 0
		Me.tdato_66.Name = "tdato_66"
		Me.tdato_66.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.tdato_66.Size = New System.Drawing.Size(141, 20)
		Me.tdato_66.TabIndex = 3
		Me.tdato_66.Tag = "C.EDI_EanEmisorFra"
		Me.tdato_34.AcceptsReturn = True
		Me.tdato_34.BackColor = System.Drawing.SystemColors.Window
		Me.tdato_34.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.tdato_34.ForeColor = System.Drawing.SystemColors.WindowText
		Me.tdato_34.Location = New System.Drawing.Point(104, 13)
		Me.tdato_34.MaxLength = 0
		Me.tdato_34.Name = "tdato_34"
		Me.tdato_34.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.tdato_34.Size = New System.Drawing.Size(141, 20)
		Me.tdato_34.TabIndex = 1
		Me.tdato_34.Tag = "C.EAN"
		Me.Label96.AutoSize = True
		Me.Label96.BackColor = System.Drawing.Color.Transparent
		Me.Label96.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label96.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Label96.Location = New System.Drawing.Point(6, 133)
		Me.Label96.Name = "Label96"
		Me.Label96.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label96.Size = New System.Drawing.Size(138, 13)
		Me.Label96.TabIndex = 10
		Me.Label96.Text = "Tercero desglose albaranes"
		Me.Label95.AutoSize = True
		Me.Label95.BackColor = System.Drawing.Color.Transparent
		Me.Label95.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label95.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Label95.Location = New System.Drawing.Point(3, 100)
		Me.Label95.Name = "Label95"
		Me.Label95.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label95.Size = New System.Drawing.Size(89, 13)
		Me.Label95.TabIndex = 8
		Me.Label95.Text = "EAN emisor pago"
		Me.Label70.AutoSize = True
		Me.Label70.BackColor = System.Drawing.Color.Transparent
		Me.Label70.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label70.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Label70.Location = New System.Drawing.Point(3, 79)
		Me.Label70.Name = "Label70"
		Me.Label70.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label70.Size = New System.Drawing.Size(95, 13)
		Me.Label70.TabIndex = 6
		Me.Label70.Text = "Nif emisor de pago"
		Me.Label69.AutoSize = True
		Me.Label69.BackColor = System.Drawing.Color.Transparent
		Me.Label69.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label69.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Label69.Location = New System.Drawing.Point(6, 58)
		Me.Label69.Name = "Label69"
		Me.Label69.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label69.Size = New System.Drawing.Size(83, 13)
		Me.Label69.TabIndex = 4
		Me.Label69.Text = "Ean receptor fra"
		Me.Label68.AutoSize = True
		Me.Label68.BackColor = System.Drawing.Color.Transparent
		Me.Label68.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label68.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Label68.Location = New System.Drawing.Point(6, 37)
		Me.Label68.Name = "Label68"
		Me.Label68.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label68.Size = New System.Drawing.Size(74, 13)
		Me.Label68.TabIndex = 2
		Me.Label68.Text = "Ean emisor fra"
		Me.Label36.AutoSize = True
		Me.Label36.BackColor = System.Drawing.Color.Transparent
		Me.Label36.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label36.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Label36.Location = New System.Drawing.Point(6, 16)
		Me.Label36.Name = "Label36"
		Me.Label36.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label36.Size = New System.Drawing.Size(77, 13)
		Me.Label36.TabIndex = 0
		Me.Label36.Text = "Ean del cliente"
		Me.TabInfo.Controls.Add(Me.FrInfAdicional)
		Me.TabInfo.Location = New System.Drawing.Point(4, 22)
		Me.TabInfo.Name = "TabInfo"
		Me.TabInfo.Size = New System.Drawing.Size(711, 398)
		Me.TabInfo.TabIndex = 4
		Me.TabInfo.Text = "Inf.adicional"
		Me.TabInfo.UseVisualStyleBackColor = True
		Me.FrInfAdicional.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.FrInfAdicional.BackColor = System.Drawing.Color.Transparent
		Me.FrInfAdicional.Controls.Add(Me.GroupBox5)
		Me.FrInfAdicional.Controls.Add(Me.GroupBox7)
		Me.FrInfAdicional.Controls.Add(Me.GroupBox4)
		Me.FrInfAdicional.Controls.Add(Me.TextBox17)
		Me.FrInfAdicional.Controls.Add(Me.Label82)
		Me.FrInfAdicional.Controls.Add(Me.TextBox14)
		Me.FrInfAdicional.Controls.Add(Me.Label79)
		Me.FrInfAdicional.Controls.Add(Me.TextBox13)
		Me.FrInfAdicional.Controls.Add(Me.Label71)
		Me.FrInfAdicional.Controls.Add(Me.tdato_37)
		Me.FrInfAdicional.Controls.Add(Me.Label39)
		Me.FrInfAdicional.ForeColor = System.Drawing.SystemColors.ControlText
		Me.FrInfAdicional.Location = New System.Drawing.Point(4, 3)
		Me.FrInfAdicional.Name = "FrInfAdicional"
		Me.FrInfAdicional.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.FrInfAdicional.Size = New System.Drawing.Size(704, 374)
		Me.FrInfAdicional.TabIndex = 0
		Me.FrInfAdicional.TabStop = False
		Me.GroupBox5.Controls.Add(Me.TextBox24)
		Me.GroupBox5.Controls.Add(Me.Label89)
		Me.GroupBox5.Controls.Add(Me.TextBox16)
		Me.GroupBox5.Controls.Add(Me.Label88)
		Me.GroupBox5.Controls.Add(Me.TextBox45)
		Me.GroupBox5.Controls.Add(Me.Label173)
		Me.GroupBox5.Location = New System.Drawing.Point(6, 207)
		Me.GroupBox5.Name = "GroupBox5"
		Me.GroupBox5.Size = New System.Drawing.Size(290, 104)
		Me.GroupBox5.TabIndex = 55
		Me.GroupBox5.TabStop = False
		Me.GroupBox5.Text = "Explotación ganadera"
		Me.TextBox24.AcceptsReturn = True
		Me.TextBox24.BackColor = System.Drawing.SystemColors.Window
		Me.TextBox24.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TextBox24.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TextBox24.Location = New System.Drawing.Point(114, 71)
		Me.TextBox24.MaxLength = 0
		Me.TextBox24.Name = "TextBox24"
		Me.TextBox24.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TextBox24.Size = New System.Drawing.Size(154, 20)
		Me.TextBox24.TabIndex = 57
		Me.TextBox24.Tag = "C.DNI_EXPLO"
		Me.Label89.AutoSize = True
		Me.Label89.BackColor = System.Drawing.Color.Transparent
		Me.Label89.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label89.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Label89.Location = New System.Drawing.Point(7, 74)
		Me.Label89.Name = "Label89"
		Me.Label89.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label89.Size = New System.Drawing.Size(86, 13)
		Me.Label89.TabIndex = 56
		Me.Label89.Text = "DNI responsable"
		Me.TextBox16.AcceptsReturn = True
		Me.TextBox16.BackColor = System.Drawing.SystemColors.Window
		Me.TextBox16.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TextBox16.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TextBox16.Location = New System.Drawing.Point(114, 45)
		Me.TextBox16.MaxLength = 0
		Me.TextBox16.Name = "TextBox16"
		Me.TextBox16.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TextBox16.Size = New System.Drawing.Size(154, 20)
		Me.TextBox16.TabIndex = 55
		Me.TextBox16.Tag = "C.RESPONSABLE_EXPLO"
		Me.Label88.AutoSize = True
		Me.Label88.BackColor = System.Drawing.Color.Transparent
		Me.Label88.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label88.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Label88.Location = New System.Drawing.Point(7, 48)
		Me.Label88.Name = "Label88"
		Me.Label88.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label88.Size = New System.Drawing.Size(69, 13)
		Me.Label88.TabIndex = 54
		Me.Label88.Text = "Responsable"
		Me.TextBox45.AcceptsReturn = True
		Me.TextBox45.BackColor = System.Drawing.SystemColors.Window
		Me.TextBox45.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TextBox45.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TextBox45.Location = New System.Drawing.Point(114, 19)
		Me.TextBox45.MaxLength = 0
		Me.TextBox45.Name = "TextBox45"
		Me.TextBox45.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TextBox45.Size = New System.Drawing.Size(154, 20)
		Me.TextBox45.TabIndex = 53
		Me.TextBox45.Tag = "C.EXPLOTACION"
		Me.Label173.AutoSize = True
		Me.Label173.BackColor = System.Drawing.Color.Transparent
		Me.Label173.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label173.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Label173.Location = New System.Drawing.Point(7, 22)
		Me.Label173.Name = "Label173"
		Me.Label173.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label173.Size = New System.Drawing.Size(97, 13)
		Me.Label173.TabIndex = 52
		Me.Label173.Text = "Código explotación"
		Me.GroupBox7.Controls.Add(Me.TextBox25)
		Me.GroupBox7.Controls.Add(Me.Label105)
		Me.GroupBox7.Controls.Add(Me.TextBox47)
		Me.GroupBox7.Controls.Add(Me.Label175)
		Me.GroupBox7.Controls.Add(Me.TextBox46)
		Me.GroupBox7.Controls.Add(Me.Label174)
		Me.GroupBox7.Location = New System.Drawing.Point(329, 71)
		Me.GroupBox7.Name = "GroupBox7"
		Me.GroupBox7.Size = New System.Drawing.Size(369, 117)
		Me.GroupBox7.TabIndex = 54
		Me.GroupBox7.TabStop = False
		Me.GroupBox7.Text = "Delegación remota"
		Me.TextBox25.AcceptsReturn = True
		Me.TextBox25.BackColor = System.Drawing.SystemColors.Window
		Me.TextBox25.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TextBox25.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TextBox25.Location = New System.Drawing.Point(135, 78)
		Me.TextBox25.MaxLength = 0
		Me.TextBox25.Name = "TextBox25"
		Me.TextBox25.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TextBox25.Size = New System.Drawing.Size(138, 20)
		Me.TextBox25.TabIndex = 33
		Me.TextBox25.Tag = "C.REMOTO_UBICACION"
		Me.Label105.AutoSize = True
		Me.Label105.BackColor = System.Drawing.Color.Transparent
		Me.Label105.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label105.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Label105.Location = New System.Drawing.Point(3, 81)
		Me.Label105.Name = "Label105"
		Me.Label105.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label105.Size = New System.Drawing.Size(127, 13)
		Me.Label105.TabIndex = 32
		Me.Label105.Text = "Ubicación para traspasos"
		Me.TextBox47.AcceptsReturn = True
		Me.TextBox47.BackColor = System.Drawing.SystemColors.Window
		Me.TextBox47.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TextBox47.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TextBox47.Location = New System.Drawing.Point(134, 55)
		Me.TextBox47.MaxLength = 0
		Me.TextBox47.Name = "TextBox47"
		Me.TextBox47.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TextBox47.Size = New System.Drawing.Size(138, 20)
		Me.TextBox47.TabIndex = 31
		Me.TextBox47.Tag = "C.REMOTO_CENTRO"
		Me.Label175.AutoSize = True
		Me.Label175.BackColor = System.Drawing.Color.Transparent
		Me.Label175.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label175.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Label175.Location = New System.Drawing.Point(4, 58)
		Me.Label175.Name = "Label175"
		Me.Label175.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label175.Size = New System.Drawing.Size(88, 13)
		Me.Label175.TabIndex = 30
		Me.Label175.Text = "Código de centro"
		Me.TextBox46.AcceptsReturn = True
		Me.TextBox46.BackColor = System.Drawing.SystemColors.Window
		Me.TextBox46.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TextBox46.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TextBox46.Location = New System.Drawing.Point(134, 31)
		Me.TextBox46.MaxLength = 0
		Me.TextBox46.Name = "TextBox46"
		Me.TextBox46.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TextBox46.Size = New System.Drawing.Size(48, 20)
		Me.TextBox46.TabIndex = 29
		Me.TextBox46.Tag = "C.REMOTO_TIPO"
		Me.Label174.AutoSize = True
		Me.Label174.BackColor = System.Drawing.Color.Transparent
		Me.Label174.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label174.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Label174.Location = New System.Drawing.Point(4, 33)
		Me.Label174.Name = "Label174"
		Me.Label174.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label174.Size = New System.Drawing.Size(79, 13)
		Me.Label174.TabIndex = 28
		Me.Label174.Text = "Tipo de tercero"
		Me.GroupBox4.Controls.Add(Me.TextBox20)
		Me.GroupBox4.Controls.Add(Me.Label85)
		Me.GroupBox4.Controls.Add(Me.TextBox19)
		Me.GroupBox4.Controls.Add(Me.Label84)
		Me.GroupBox4.Controls.Add(Me.TextBox18)
		Me.GroupBox4.Controls.Add(Me.Label83)
		Me.GroupBox4.Location = New System.Drawing.Point(6, 97)
		Me.GroupBox4.Name = "GroupBox4"
		Me.GroupBox4.Size = New System.Drawing.Size(290, 104)
		Me.GroupBox4.TabIndex = 51
		Me.GroupBox4.TabStop = False
		Me.GroupBox4.Text = "Datos bancarios"
		Me.TextBox20.AcceptsReturn = True
		Me.TextBox20.BackColor = System.Drawing.SystemColors.Window
		Me.TextBox20.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TextBox20.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TextBox20.Location = New System.Drawing.Point(114, 71)
		Me.TextBox20.MaxLength = 0
		Me.TextBox20.Name = "TextBox20"
		Me.TextBox20.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TextBox20.Size = New System.Drawing.Size(154, 20)
		Me.TextBox20.TabIndex = 52
		Me.TextBox20.Tag = "C.C_IBAN"
		Me.Label85.AutoSize = True
		Me.Label85.BackColor = System.Drawing.Color.Transparent
		Me.Label85.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label85.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Label85.Location = New System.Drawing.Point(18, 74)
		Me.Label85.Name = "Label85"
		Me.Label85.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label85.Size = New System.Drawing.Size(32, 13)
		Me.Label85.TabIndex = 51
		Me.Label85.Text = "IBAN"
		Me.TextBox19.AcceptsReturn = True
		Me.TextBox19.BackColor = System.Drawing.SystemColors.Window
		Me.TextBox19.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TextBox19.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TextBox19.Location = New System.Drawing.Point(114, 45)
		Me.TextBox19.MaxLength = 0
		Me.TextBox19.Name = "TextBox19"
		Me.TextBox19.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TextBox19.Size = New System.Drawing.Size(154, 20)
		Me.TextBox19.TabIndex = 50
		Me.TextBox19.Tag = "C.SWIFT"
		Me.Label84.AutoSize = True
		Me.Label84.BackColor = System.Drawing.Color.Transparent
		Me.Label84.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label84.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Label84.Location = New System.Drawing.Point(18, 48)
		Me.Label84.Name = "Label84"
		Me.Label84.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label84.Size = New System.Drawing.Size(30, 13)
		Me.Label84.TabIndex = 49
		Me.Label84.Text = "Swift"
		Me.TextBox18.AcceptsReturn = True
		Me.TextBox18.BackColor = System.Drawing.SystemColors.Window
		Me.TextBox18.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TextBox18.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TextBox18.Location = New System.Drawing.Point(114, 19)
		Me.TextBox18.MaxLength = 0
		Me.TextBox18.Name = "TextBox18"
		Me.TextBox18.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TextBox18.Size = New System.Drawing.Size(154, 20)
		Me.TextBox18.TabIndex = 48
		Me.TextBox18.Tag = "C.C_BANCO_NOMBRE"
		Me.Label83.AutoSize = True
		Me.Label83.BackColor = System.Drawing.Color.Transparent
		Me.Label83.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label83.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Label83.Location = New System.Drawing.Point(18, 22)
		Me.Label83.Name = "Label83"
		Me.Label83.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label83.Size = New System.Drawing.Size(77, 13)
		Me.Label83.TabIndex = 47
		Me.Label83.Text = "Nombre banco"
		Me.TextBox17.AcceptsReturn = True
		Me.TextBox17.BackColor = System.Drawing.SystemColors.Window
		Me.TextBox17.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TextBox17.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TextBox17.Location = New System.Drawing.Point(410, 19)
		Me.TextBox17.MaxLength = 0
		Me.TextBox17.Name = "TextBox17"
		Me.TextBox17.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TextBox17.Size = New System.Drawing.Size(112, 20)
		Me.TextBox17.TabIndex = 50
		Me.TextBox17.Tag = "C.COD_LISTA"
		Me.Label82.AutoSize = True
		Me.Label82.BackColor = System.Drawing.Color.Transparent
		Me.Label82.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label82.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Label82.Location = New System.Drawing.Point(338, 22)
		Me.Label82.Name = "Label82"
		Me.Label82.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label82.Size = New System.Drawing.Size(51, 13)
		Me.Label82.TabIndex = 49
		Me.Label82.Text = "Cod.Lista"
		Me.TextBox14.AcceptsReturn = True
		Me.TextBox14.BackColor = System.Drawing.SystemColors.Window
		Me.TextBox14.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TextBox14.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TextBox14.Location = New System.Drawing.Point(123, 71)
		Me.TextBox14.MaxLength = 0
		Me.TextBox14.Name = "TextBox14"
		Me.TextBox14.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TextBox14.Size = New System.Drawing.Size(154, 20)
		Me.TextBox14.TabIndex = 5
		Me.TextBox14.Tag = "C.N_REG_SANITARIO3"
		Me.Label79.AutoSize = True
		Me.Label79.BackColor = System.Drawing.Color.Transparent
		Me.Label79.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label79.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Label79.Location = New System.Drawing.Point(6, 74)
		Me.Label79.Name = "Label79"
		Me.Label79.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label79.Size = New System.Drawing.Size(91, 13)
		Me.Label79.TabIndex = 4
		Me.Label79.Text = "N.Reg.Sanitario 3"
		Me.TextBox13.AcceptsReturn = True
		Me.TextBox13.BackColor = System.Drawing.SystemColors.Window
		Me.TextBox13.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TextBox13.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TextBox13.Location = New System.Drawing.Point(123, 45)
		Me.TextBox13.MaxLength = 0
		Me.TextBox13.Name = "TextBox13"
		Me.TextBox13.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TextBox13.Size = New System.Drawing.Size(154, 20)
		Me.TextBox13.TabIndex = 3
		Me.TextBox13.Tag = "C.N_REG_SANITARIO2"
		Me.Label71.AutoSize = True
		Me.Label71.BackColor = System.Drawing.Color.Transparent
		Me.Label71.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label71.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Label71.Location = New System.Drawing.Point(6, 48)
		Me.Label71.Name = "Label71"
		Me.Label71.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label71.Size = New System.Drawing.Size(91, 13)
		Me.Label71.TabIndex = 2
		Me.Label71.Text = "N.Reg.Sanitario 2"
		Me.tdato_37.AcceptsReturn = True
		Me.tdato_37.BackColor = System.Drawing.SystemColors.Window
		Me.tdato_37.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.tdato_37.ForeColor = System.Drawing.SystemColors.WindowText
		Me.tdato_37.Location = New System.Drawing.Point(123, 19)
		Me.tdato_37.MaxLength = 0
		Me.tdato_37.Name = "tdato_37"
		Me.tdato_37.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.tdato_37.Size = New System.Drawing.Size(154, 20)
		Me.tdato_37.TabIndex = 1
		Me.tdato_37.Tag = "C.N_REG_SANITARIO"
		Me.Label39.AutoSize = True
		Me.Label39.BackColor = System.Drawing.Color.Transparent
		Me.Label39.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label39.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Label39.Location = New System.Drawing.Point(6, 22)
		Me.Label39.Name = "Label39"
		Me.Label39.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label39.Size = New System.Drawing.Size(82, 13)
		Me.Label39.TabIndex = 0
		Me.Label39.Text = "N.Reg.Sanitario"
		Me.TabContabilidad.Controls.Add(Me.tdato_41)
		Me.TabContabilidad.Controls.Add(Me.Label43)
		Me.TabContabilidad.Controls.Add(Me.TabControl2)
		Me.TabContabilidad.Location = New System.Drawing.Point(4, 22)
		Me.TabContabilidad.Name = "TabContabilidad"
		Me.TabContabilidad.Size = New System.Drawing.Size(711, 398)
		Me.TabContabilidad.TabIndex = 7
		Me.TabContabilidad.Text = "Contabilidad"
		Me.TabContabilidad.UseVisualStyleBackColor = True
		Me.tdato_41.AcceptsReturn = True
		Me.tdato_41.BackColor = System.Drawing.SystemColors.Window
		Me.tdato_41.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.tdato_41.ForeColor = System.Drawing.SystemColors.WindowText
		Me.tdato_41.Location = New System.Drawing.Point(434, 42)
		Me.tdato_41.MaxLength = 0
		Me.tdato_41.Name = "tdato_41"
		Me.tdato_41.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.tdato_41.Size = New System.Drawing.Size(125, 20)
		Me.tdato_41.TabIndex = 1
		Me.tdato_41.Tag = "C.NUM_CUENTA"
		Me.Label43.AutoSize = True
		Me.Label43.BackColor = System.Drawing.Color.Transparent
		Me.Label43.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label43.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Label43.Location = New System.Drawing.Point(346, 46)
		Me.Label43.Name = "Label43"
		Me.Label43.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label43.Size = New System.Drawing.Size(85, 13)
		Me.Label43.TabIndex = 0
		Me.Label43.Text = "Cuenta contable"
		Me.TabControl2.Controls.Add(Me.TabPage1)
		Me.TabControl2.Controls.Add(Me.TabPage2)
		Me.TabControl2.Location = New System.Drawing.Point(7, 3)
		Me.TabControl2.Name = "TabControl2"
		Me.TabControl2.SelectedIndex = 0
		Me.TabControl2.Size = New System.Drawing.Size(319, 360)
		Me.TabControl2.TabIndex = 0
		Me.TabControl2.Visible = False
		Me.TabPage1.Controls.Add(Me.GroupBox16)
		Me.TabPage1.Location = New System.Drawing.Point(4, 22)
		Me.TabPage1.Name = "TabPage1"
		Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
		Me.TabPage1.Size = New System.Drawing.Size(311, 334)
		Me.TabPage1.TabIndex = 0
		Me.TabPage1.Text = "Compras"
		Me.TabPage1.UseVisualStyleBackColor = True
		Me.GroupBox16.Controls.Add(Me.TCentroCostePro)
		Me.GroupBox16.Controls.Add(Me.BCentroCostePro3)
		Me.GroupBox16.Controls.Add(Me.Label212)
		Me.GroupBox16.Controls.Add(Me.TCentroCostePro3)
		Me.GroupBox16.Controls.Add(Me.TCentroCostePro2)
		Me.GroupBox16.Controls.Add(Me.BCentroCostePro)
		Me.GroupBox16.Controls.Add(Me.BCentroCostePro2)
		Me.GroupBox16.Controls.Add(Me.Label213)
		Me.GroupBox16.Controls.Add(Me.Label214)
		Me.GroupBox16.Location = New System.Drawing.Point(55, 117)
		Me.GroupBox16.Name = "GroupBox16"
		Me.GroupBox16.Size = New System.Drawing.Size(200, 100)
		Me.GroupBox16.TabIndex = 38
		Me.GroupBox16.TabStop = False
		Me.GroupBox16.Text = "Analítica"
		Me.TCentroCostePro.AcceptsReturn = True
		Me.TCentroCostePro.BackColor = System.Drawing.SystemColors.Window
		Me.TCentroCostePro.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TCentroCostePro.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TCentroCostePro.Location = New System.Drawing.Point(94, 21)
		Me.TCentroCostePro.MaxLength = 0
		Me.TCentroCostePro.Name = "TCentroCostePro"
		Me.TCentroCostePro.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TCentroCostePro.Size = New System.Drawing.Size(51, 20)
		Me.TCentroCostePro.TabIndex = 32
		Me.TCentroCostePro.Tag = "C.CENTRO_COSTE_PRO"
		Me.BCentroCostePro3.BackColor = System.Drawing.SystemColors.Control
		Me.BCentroCostePro3.Cursor = System.Windows.Forms.Cursors.Default
		Me.BCentroCostePro3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.BCentroCostePro3.Location = New System.Drawing.Point(145, 64)
		Me.BCentroCostePro3.Name = "BCentroCostePro3"
		Me.BCentroCostePro3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.BCentroCostePro3.Size = New System.Drawing.Size(33, 21)
		Me.BCentroCostePro3.TabIndex = 43
		Me.BCentroCostePro3.TabStop = False
		Me.BCentroCostePro3.Text = "..."
		Me.BCentroCostePro3.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.BCentroCostePro3.UseVisualStyleBackColor = False
		Me.Label212.AutoSize = True
		Me.Label212.BackColor = System.Drawing.Color.Transparent
		Me.Label212.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label212.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Label212.Location = New System.Drawing.Point(13, 47)
		Me.Label212.Name = "Label212"
		Me.Label212.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label212.Size = New System.Drawing.Size(76, 13)
		Me.Label212.TabIndex = 38
		Me.Label212.Text = "Centro coste 2"
		Me.TCentroCostePro3.AcceptsReturn = True
		Me.TCentroCostePro3.BackColor = System.Drawing.SystemColors.Window
		Me.TCentroCostePro3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TCentroCostePro3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TCentroCostePro3.Location = New System.Drawing.Point(94, 65)
		Me.TCentroCostePro3.MaxLength = 0
		Me.TCentroCostePro3.Name = "TCentroCostePro3"
		Me.TCentroCostePro3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TCentroCostePro3.Size = New System.Drawing.Size(51, 20)
		Me.TCentroCostePro3.TabIndex = 42
		Me.TCentroCostePro3.Tag = "C.CENTRO_COSTE_PRO3"
		Me.TCentroCostePro2.AcceptsReturn = True
		Me.TCentroCostePro2.BackColor = System.Drawing.SystemColors.Window
		Me.TCentroCostePro2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TCentroCostePro2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TCentroCostePro2.Location = New System.Drawing.Point(94, 43)
		Me.TCentroCostePro2.MaxLength = 0
		Me.TCentroCostePro2.Name = "TCentroCostePro2"
		Me.TCentroCostePro2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TCentroCostePro2.Size = New System.Drawing.Size(51, 20)
		Me.TCentroCostePro2.TabIndex = 39
		Me.TCentroCostePro2.Tag = "C.CENTRO_COSTE_PRO2"
		Me.BCentroCostePro.BackColor = System.Drawing.SystemColors.Control
		Me.BCentroCostePro.Cursor = System.Windows.Forms.Cursors.Default
		Me.BCentroCostePro.ForeColor = System.Drawing.SystemColors.ControlText
		Me.BCentroCostePro.Location = New System.Drawing.Point(145, 20)
		Me.BCentroCostePro.Name = "BCentroCostePro"
		Me.BCentroCostePro.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.BCentroCostePro.Size = New System.Drawing.Size(33, 21)
		Me.BCentroCostePro.TabIndex = 33
		Me.BCentroCostePro.TabStop = False
		Me.BCentroCostePro.Text = "..."
		Me.BCentroCostePro.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.BCentroCostePro.UseVisualStyleBackColor = False
		Me.BCentroCostePro2.BackColor = System.Drawing.SystemColors.Control
		Me.BCentroCostePro2.Cursor = System.Windows.Forms.Cursors.Default
		Me.BCentroCostePro2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.BCentroCostePro2.Location = New System.Drawing.Point(145, 42)
		Me.BCentroCostePro2.Name = "BCentroCostePro2"
		Me.BCentroCostePro2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.BCentroCostePro2.Size = New System.Drawing.Size(33, 21)
		Me.BCentroCostePro2.TabIndex = 40
		Me.BCentroCostePro2.TabStop = False
		Me.BCentroCostePro2.Text = "..."
		Me.BCentroCostePro2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.BCentroCostePro2.UseVisualStyleBackColor = False
		Me.Label213.AutoSize = True
	End Sub

#End Region

End Class
End Namespace
