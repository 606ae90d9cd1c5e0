Namespace StrTrazabilidad
Partial Class FTercero
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FTercero))
        Me.TextBox28.AcceptsReturn = True
        Me.TextBox28.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox28.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBox28.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextBox28.Location = New System.Drawing.Point(225, 132)
        Me.TextBox28.MaxLength = 0
        Me.TextBox28.Name = "TextBox28"
        Me.TextBox28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox28.Size = New System.Drawing.Size(104, 20)
        Me.TextBox28.TabIndex = 22
        Me.TextBox28.Tag = "T.DIR2_FAX"
        '
        'TextBox29
        '
        Me.TextBox29.AcceptsReturn = True
        Me.TextBox29.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox29.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBox29.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextBox29.Location = New System.Drawing.Point(79, 132)
        Me.TextBox29.MaxLength = 0
        Me.TextBox29.Name = "TextBox29"
        Me.TextBox29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox29.Size = New System.Drawing.Size(103, 20)
        Me.TextBox29.TabIndex = 21
        Me.TextBox29.Tag = "T.DIR2_TELEFONO"
        '
        'Label170
        '
        Me.Label170.AutoSize = True
        Me.Label170.BackColor = System.Drawing.Color.Transparent
        Me.Label170.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label170.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label170.Location = New System.Drawing.Point(192, 135)
        Me.Label170.Name = "Label170"
        Me.Label170.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label170.Size = New System.Drawing.Size(24, 13)
        Me.Label170.TabIndex = 22
        Me.Label170.Text = "Fax"
        '
        'Label171
        '
        Me.Label171.AutoSize = True
        Me.Label171.BackColor = System.Drawing.Color.Transparent
        Me.Label171.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label171.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label171.Location = New System.Drawing.Point(6, 135)
        Me.Label171.Name = "Label171"
        Me.Label171.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label171.Size = New System.Drawing.Size(49, 13)
        Me.Label171.TabIndex = 20
        Me.Label171.Text = "Teléfono"
        '
        'Label161
        '
        Me.Label161.AutoSize = True
        Me.Label161.BackColor = System.Drawing.Color.Transparent
        Me.Label161.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label161.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label161.Location = New System.Drawing.Point(6, 72)
        Me.Label161.Name = "Label161"
        Me.Label161.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label161.Size = New System.Drawing.Size(67, 13)
        Me.Label161.TabIndex = 6
        Me.Label161.Text = "Dirección L2"
        '
        'TDir2Nombre
        '
        Me.TDir2Nombre.AcceptsReturn = True
        Me.TDir2Nombre.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TDir2Nombre.BackColor = System.Drawing.SystemColors.Window
        Me.TDir2Nombre.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDir2Nombre.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDir2Nombre.Location = New System.Drawing.Point(79, 27)
        Me.TDir2Nombre.MaxLength = 0
        Me.TDir2Nombre.Name = "TDir2Nombre"
        Me.TDir2Nombre.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TDir2Nombre.Size = New System.Drawing.Size(717, 20)
        Me.TDir2Nombre.TabIndex = 2
        Me.TDir2Nombre.Tag = "T.DIR2_NOMBRE"
        '
        'Label139
        '
        Me.Label139.AutoSize = True
        Me.Label139.BackColor = System.Drawing.Color.Transparent
        Me.Label139.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label139.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label139.Location = New System.Drawing.Point(6, 30)
        Me.Label139.Name = "Label139"
        Me.Label139.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label139.Size = New System.Drawing.Size(44, 13)
        Me.Label139.TabIndex = 1
        Me.Label139.Text = "Nombre"
        '
        'BDir2CodProvincia
        '
        Me.BDir2CodProvincia.BackColor = System.Drawing.SystemColors.Control
        Me.BDir2CodProvincia.Cursor = System.Windows.Forms.Cursors.Default
        Me.BDir2CodProvincia.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BDir2CodProvincia.Location = New System.Drawing.Point(134, 111)
        Me.BDir2CodProvincia.Name = "BDir2CodProvincia"
        Me.BDir2CodProvincia.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BDir2CodProvincia.Size = New System.Drawing.Size(33, 21)
        Me.BDir2CodProvincia.TabIndex = 14
        Me.BDir2CodProvincia.TabStop = False
        Me.BDir2CodProvincia.Text = "..."
        Me.BDir2CodProvincia.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BDir2CodProvincia.UseVisualStyleBackColor = False
        '
        'BDir2CodPais
        '
        Me.BDir2CodPais.BackColor = System.Drawing.SystemColors.Control
        Me.BDir2CodPais.Cursor = System.Windows.Forms.Cursors.Default
        Me.BDir2CodPais.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BDir2CodPais.Location = New System.Drawing.Point(413, 111)
        Me.BDir2CodPais.Name = "BDir2CodPais"
        Me.BDir2CodPais.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BDir2CodPais.Size = New System.Drawing.Size(33, 21)
        Me.BDir2CodPais.TabIndex = 18
        Me.BDir2CodPais.TabStop = False
        Me.BDir2CodPais.Text = "..."
        Me.BDir2CodPais.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BDir2CodPais.UseVisualStyleBackColor = False
        '
        'TDir2CodPais
        '
        Me.TDir2CodPais.AcceptsReturn = True
        Me.TDir2CodPais.BackColor = System.Drawing.SystemColors.Window
        Me.TDir2CodPais.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDir2CodPais.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDir2CodPais.Location = New System.Drawing.Point(366, 111)
        Me.TDir2CodPais.MaxLength = 0
        Me.TDir2CodPais.Name = "TDir2CodPais"
        Me.TDir2CodPais.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TDir2CodPais.Size = New System.Drawing.Size(47, 20)
        Me.TDir2CodPais.TabIndex = 17
        Me.TDir2CodPais.Tag = "T.DIR2_COD_PAIS"
        '
        'TDir2CodProvincia
        '
        Me.TDir2CodProvincia.AcceptsReturn = True
        Me.TDir2CodProvincia.BackColor = System.Drawing.SystemColors.Window
        Me.TDir2CodProvincia.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDir2CodProvincia.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDir2CodProvincia.Location = New System.Drawing.Point(79, 111)
        Me.TDir2CodProvincia.MaxLength = 0
        Me.TDir2CodProvincia.Name = "TDir2CodProvincia"
        Me.TDir2CodProvincia.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TDir2CodProvincia.Size = New System.Drawing.Size(55, 20)
        Me.TDir2CodProvincia.TabIndex = 13
        Me.TDir2CodProvincia.Tag = "T.DIR2_COD_PROVINCIA"
        '
        'TDir2L1
        '
        Me.TDir2L1.AcceptsReturn = True
        Me.TDir2L1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TDir2L1.BackColor = System.Drawing.SystemColors.Window
        Me.TDir2L1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDir2L1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDir2L1.Location = New System.Drawing.Point(121, 48)
        Me.TDir2L1.MaxLength = 0
        Me.TDir2L1.Name = "TDir2L1"
        Me.TDir2L1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TDir2L1.Size = New System.Drawing.Size(675, 20)
        Me.TDir2L1.TabIndex = 5
        Me.TDir2L1.Tag = "T.DIR2_L1"
        '
        'TDir2Pais
        '
        Me.TDir2Pais.AcceptsReturn = True
        Me.TDir2Pais.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TDir2Pais.BackColor = System.Drawing.SystemColors.Window
        Me.TDir2Pais.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDir2Pais.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDir2Pais.Location = New System.Drawing.Point(447, 111)
        Me.TDir2Pais.MaxLength = 0
        Me.TDir2Pais.Name = "TDir2Pais"
        Me.TDir2Pais.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TDir2Pais.Size = New System.Drawing.Size(349, 20)
        Me.TDir2Pais.TabIndex = 19
        Me.TDir2Pais.Tag = "T.DIR2_PAIS"
        '
        'TDir2Localidad
        '
        Me.TDir2Localidad.AcceptsReturn = True
        Me.TDir2Localidad.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TDir2Localidad.BackColor = System.Drawing.SystemColors.Window
        Me.TDir2Localidad.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDir2Localidad.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDir2Localidad.Location = New System.Drawing.Point(247, 90)
        Me.TDir2Localidad.MaxLength = 0
        Me.TDir2Localidad.Name = "TDir2Localidad"
        Me.TDir2Localidad.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TDir2Localidad.Size = New System.Drawing.Size(549, 20)
        Me.TDir2Localidad.TabIndex = 11
        Me.TDir2Localidad.Tag = "T.DIR2_POBLACION"
        '
        'TDir2L2
        '
        Me.TDir2L2.AcceptsReturn = True
        Me.TDir2L2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TDir2L2.BackColor = System.Drawing.SystemColors.Window
        Me.TDir2L2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDir2L2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDir2L2.Location = New System.Drawing.Point(79, 69)
        Me.TDir2L2.MaxLength = 0
        Me.TDir2L2.Name = "TDir2L2"
        Me.TDir2L2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TDir2L2.Size = New System.Drawing.Size(717, 20)
        Me.TDir2L2.TabIndex = 7
        Me.TDir2L2.Tag = "T.DIR2_L2"
        '
        'TDir2CdPostal
        '
        Me.TDir2CdPostal.AcceptsReturn = True
        Me.TDir2CdPostal.BackColor = System.Drawing.SystemColors.Window
        Me.TDir2CdPostal.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDir2CdPostal.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDir2CdPostal.Location = New System.Drawing.Point(79, 90)
        Me.TDir2CdPostal.MaxLength = 0
        Me.TDir2CdPostal.Name = "TDir2CdPostal"
        Me.TDir2CdPostal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TDir2CdPostal.Size = New System.Drawing.Size(103, 20)
        Me.TDir2CdPostal.TabIndex = 9
        Me.TDir2CdPostal.Tag = "T.DIR2_CDPOSTAL"
        '
        'Label178
        '
        Me.Label178.AutoSize = True
        Me.Label178.BackColor = System.Drawing.Color.Transparent
        Me.Label178.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label178.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label178.Location = New System.Drawing.Point(6, 93)
        Me.Label178.Name = "Label178"
        Me.Label178.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label178.Size = New System.Drawing.Size(60, 13)
        Me.Label178.TabIndex = 8
        Me.Label178.Text = "Cod. postal"
        '
        'Label179
        '
        Me.Label179.AutoSize = True
        Me.Label179.BackColor = System.Drawing.Color.Transparent
        Me.Label179.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label179.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label179.Location = New System.Drawing.Point(188, 93)
        Me.Label179.Name = "Label179"
        Me.Label179.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label179.Size = New System.Drawing.Size(53, 13)
        Me.Label179.TabIndex = 10
        Me.Label179.Text = "Localidad"
        '
        'TDir2Provincia
        '
        Me.TDir2Provincia.AcceptsReturn = True
        Me.TDir2Provincia.BackColor = System.Drawing.SystemColors.Window
        Me.TDir2Provincia.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDir2Provincia.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDir2Provincia.Location = New System.Drawing.Point(168, 111)
        Me.TDir2Provincia.MaxLength = 0
        Me.TDir2Provincia.Name = "TDir2Provincia"
        Me.TDir2Provincia.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TDir2Provincia.Size = New System.Drawing.Size(161, 20)
        Me.TDir2Provincia.TabIndex = 15
        Me.TDir2Provincia.Tag = "T.DIR2_PROVINCIA"
        '
        'Label180
        '
        Me.Label180.AutoSize = True
        Me.Label180.BackColor = System.Drawing.Color.Transparent
        Me.Label180.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label180.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label180.Location = New System.Drawing.Point(6, 114)
        Me.Label180.Name = "Label180"
        Me.Label180.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label180.Size = New System.Drawing.Size(51, 13)
        Me.Label180.TabIndex = 12
        Me.Label180.Text = "Provincia"
        '
        'Label182
        '
        Me.Label182.AutoSize = True
        Me.Label182.BackColor = System.Drawing.Color.Transparent
        Me.Label182.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label182.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label182.Location = New System.Drawing.Point(335, 114)
        Me.Label182.Name = "Label182"
        Me.Label182.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label182.Size = New System.Drawing.Size(27, 13)
        Me.Label182.TabIndex = 16
        Me.Label182.Text = "Pais"
        '
        'Label188
        '
        Me.Label188.AutoSize = True
        Me.Label188.BackColor = System.Drawing.Color.Transparent
        Me.Label188.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label188.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label188.Location = New System.Drawing.Point(6, 51)
        Me.Label188.Name = "Label188"
        Me.Label188.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label188.Size = New System.Drawing.Size(67, 13)
        Me.Label188.TabIndex = 3
        Me.Label188.Text = "Dirección L1"
        '
        'TabContactos
        '
        Me.TabContactos.Controls.Add(Me.GrContactosOtros)
        Me.TabContactos.Controls.Add(Me.Frame2)
        Me.TabContactos.Controls.Add(Me.FrameContactoPrincipal)
        Me.TabContactos.Location = New System.Drawing.Point(4, 22)
        Me.TabContactos.Name = "TabContactos"
        Me.TabContactos.Size = New System.Drawing.Size(827, 351)
        Me.TabContactos.TabIndex = 0
        Me.TabContactos.Text = "Contactos"
        Me.TabContactos.UseVisualStyleBackColor = True
        '
        'GrContactosOtros
        '
        Me.GrContactosOtros.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrContactosOtros.Location = New System.Drawing.Point(9, 196)
        Me.GrContactosOtros.Name = "GrContactosOtros"
        Me.GrContactosOtros.Size = New System.Drawing.Size(815, 143)
        Me.GrContactosOtros.TabIndex = 2
        Me.GrContactosOtros.TabStop = False
        Me.GrContactosOtros.Text = "Otros contactos"
        Me.GrContactosOtros.Visible = False
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.Color.Transparent
        Me.Frame2.Controls.Add(Me.SL_CanalEnvioDoc)
        Me.Frame2.Controls.Add(Me.BEMail_19)
        Me.Frame2.Controls.Add(Me.tdato_19)
        Me.Frame2.Controls.Add(Me.tdato_20)
        Me.Frame2.Controls.Add(Me.tdato_27)
        Me.Frame2.Controls.Add(Me.tdato_21)
        Me.Frame2.Controls.Add(Me.tdato_22)
        Me.Frame2.Controls.Add(Me.tdato_23)
        Me.Frame2.Controls.Add(Me.Label28)
        Me.Frame2.Controls.Add(Me.Label24)
        Me.Frame2.Controls.Add(Me.Label23)
        Me.Frame2.Controls.Add(Me.Label22)
        Me.Frame2.Controls.Add(Me.Label21)
        Me.Frame2.Controls.Add(Me.Label20)
        Me.Frame2.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Frame2.Location = New System.Drawing.Point(300, 4)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(289, 183)
        Me.Frame2.TabIndex = 1
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Contacto administrativo"
        '
        'SL_CanalEnvioDoc
        '
        Me.SL_CanalEnvioDoc.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SL_CanalEnvioDoc.AnchoTitulo = 0
        Me.SL_CanalEnvioDoc.BackColor = System.Drawing.Color.Transparent
        Me.SL_CanalEnvioDoc.campoCodigo = Nothing
        Me.SL_CanalEnvioDoc.campoId = Nothing
        Me.SL_CanalEnvioDoc.campoNombre = Nothing
        Me.SL_CanalEnvioDoc.db = Nothing
        Me.SL_CanalEnvioDoc.dt = Nothing
        Me.SL_CanalEnvioDoc.EditValue = ""
        Me.SL_CanalEnvioDoc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SL_CanalEnvioDoc.instruccionSql = Nothing
        Me.SL_CanalEnvioDoc.Location = New System.Drawing.Point(12, 151)
        Me.SL_CanalEnvioDoc.Name = "SL_CanalEnvioDoc"
        Me.SL_CanalEnvioDoc.Size = New System.Drawing.Size(270, 20)
        Me.SL_CanalEnvioDoc.TabIndex = 257
        Me.SL_CanalEnvioDoc.Tag = "T.IdCanal"
        Me.SL_CanalEnvioDoc.Titulo = "Canal"
        Me.ToolTip1.SetToolTip(Me.SL_CanalEnvioDoc, "Canal de envío de documentación")
        Me.SL_CanalEnvioDoc.ValorCodigo = ""
        Me.SL_CanalEnvioDoc.ValorId = 0
        '
        'BEMail_19
        '
        Me.BEMail_19.BackColor = System.Drawing.SystemColors.Control
        Me.BEMail_19.Cursor = System.Windows.Forms.Cursors.Default
        Me.BEMail_19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BEMail_19.Image = CType(resources.GetObject("BEMail_19.Image"), System.Drawing.Image)
        Me.BEMail_19.Location = New System.Drawing.Point(258, 125)
        Me.BEMail_19.Name = "BEMail_19"
        Me.BEMail_19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BEMail_19.Size = New System.Drawing.Size(25, 21)
        Me.BEMail_19.TabIndex = 12
        Me.BEMail_19.TabStop = False
        Me.BEMail_19.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BEMail_19.UseVisualStyleBackColor = False
        '
        'tdato_19
        '
        Me.tdato_19.AcceptsReturn = True
        Me.tdato_19.BackColor = System.Drawing.SystemColors.Window
        Me.tdato_19.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tdato_19.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tdato_19.Location = New System.Drawing.Point(81, 125)
        Me.tdato_19.MaxLength = 0
        Me.tdato_19.Name = "tdato_19"
        Me.tdato_19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tdato_19.Size = New System.Drawing.Size(177, 20)
        Me.tdato_19.TabIndex = 11
        Me.tdato_19.Tag = "T.ADMON_EMAIL"
        '
        'tdato_20
        '
        Me.tdato_20.AcceptsReturn = True
        Me.tdato_20.BackColor = System.Drawing.SystemColors.Window
        Me.tdato_20.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tdato_20.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tdato_20.Location = New System.Drawing.Point(81, 104)
        Me.tdato_20.MaxLength = 0
        Me.tdato_20.Name = "tdato_20"
        Me.tdato_20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tdato_20.Size = New System.Drawing.Size(201, 20)
        Me.tdato_20.TabIndex = 9
        Me.tdato_20.Tag = "T.ADMON_FAX"
        '
        'tdato_27
        '
        Me.tdato_27.AcceptsReturn = True
        Me.tdato_27.BackColor = System.Drawing.SystemColors.Window
        Me.tdato_27.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tdato_27.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tdato_27.Location = New System.Drawing.Point(81, 83)
        Me.tdato_27.MaxLength = 0
        Me.tdato_27.Name = "tdato_27"
        Me.tdato_27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tdato_27.Size = New System.Drawing.Size(201, 20)
        Me.tdato_27.TabIndex = 7
        Me.tdato_27.Tag = "T.ADMON_MOVIL"
        '
        'tdato_21
        '
        Me.tdato_21.AcceptsReturn = True
        Me.tdato_21.BackColor = System.Drawing.SystemColors.Window
        Me.tdato_21.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tdato_21.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tdato_21.Location = New System.Drawing.Point(81, 62)
        Me.tdato_21.MaxLength = 0
        Me.tdato_21.Name = "tdato_21"
        Me.tdato_21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tdato_21.Size = New System.Drawing.Size(201, 20)
        Me.tdato_21.TabIndex = 5
        Me.tdato_21.Tag = "T.ADMON_TEL"
        '
        'tdato_22
        '
        Me.tdato_22.AcceptsReturn = True
        Me.tdato_22.BackColor = System.Drawing.SystemColors.Window
        Me.tdato_22.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tdato_22.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tdato_22.Location = New System.Drawing.Point(81, 41)
        Me.tdato_22.MaxLength = 0
        Me.tdato_22.Name = "tdato_22"
        Me.tdato_22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tdato_22.Size = New System.Drawing.Size(201, 20)
        Me.tdato_22.TabIndex = 3
        Me.tdato_22.Tag = "T.ADMON_CONTACTO_CARGO"
        '
        'tdato_23
        '
        Me.tdato_23.AcceptsReturn = True
        Me.tdato_23.BackColor = System.Drawing.SystemColors.Window
        Me.tdato_23.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tdato_23.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tdato_23.Location = New System.Drawing.Point(81, 20)
        Me.tdato_23.MaxLength = 0
        Me.tdato_23.Name = "tdato_23"
        Me.tdato_23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tdato_23.Size = New System.Drawing.Size(201, 20)
        Me.tdato_23.TabIndex = 1
        Me.tdato_23.Tag = "T.ADMON_CONTACTO"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label28.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label28.Location = New System.Drawing.Point(9, 87)
        Me.Label28.Name = "Label28"
        Me.Label28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label28.Size = New System.Drawing.Size(52, 13)
        Me.Label28.TabIndex = 6
        Me.Label28.Text = "Tel. móvil"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label24.Location = New System.Drawing.Point(9, 24)
        Me.Label24.Name = "Label24"
        Me.Label24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label24.Size = New System.Drawing.Size(44, 13)
        Me.Label24.TabIndex = 0
        Me.Label24.Text = "Nombre"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label23.Location = New System.Drawing.Point(9, 45)
        Me.Label23.Name = "Label23"
        Me.Label23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label23.Size = New System.Drawing.Size(35, 13)
        Me.Label23.TabIndex = 2
        Me.Label23.Text = "Cargo"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label22.Location = New System.Drawing.Point(9, 66)
        Me.Label22.Name = "Label22"
        Me.Label22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label22.Size = New System.Drawing.Size(49, 13)
        Me.Label22.TabIndex = 4
        Me.Label22.Text = "Teléfono"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Location = New System.Drawing.Point(9, 108)
        Me.Label21.Name = "Label21"
        Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label21.Size = New System.Drawing.Size(24, 13)
        Me.Label21.TabIndex = 8
        Me.Label21.Text = "Fax"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(9, 129)
        Me.Label20.Name = "Label20"
        Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label20.Size = New System.Drawing.Size(35, 13)
        Me.Label20.TabIndex = 10
        Me.Label20.Text = "E-mail"
        '
        'FrameContactoPrincipal
        '
        Me.FrameContactoPrincipal.BackColor = System.Drawing.Color.Transparent
        Me.FrameContactoPrincipal.Controls.Add(Me.BEMail_18)
        Me.FrameContactoPrincipal.Controls.Add(Me.tdato_18)
        Me.FrameContactoPrincipal.Controls.Add(Me.tdato_17)
        Me.FrameContactoPrincipal.Controls.Add(Me.tdato_26)
        Me.FrameContactoPrincipal.Controls.Add(Me.tdato_16)
        Me.FrameContactoPrincipal.Controls.Add(Me.tdato_15)
        Me.FrameContactoPrincipal.Controls.Add(Me.tdato_14)
        Me.FrameContactoPrincipal.Controls.Add(Me.Label27)
        Me.FrameContactoPrincipal.Controls.Add(Me.Label15)
        Me.FrameContactoPrincipal.Controls.Add(Me.Label16)
        Me.FrameContactoPrincipal.Controls.Add(Me.Label17)
        Me.FrameContactoPrincipal.Controls.Add(Me.Label18)
        Me.FrameContactoPrincipal.Controls.Add(Me.Label19)
        Me.FrameContactoPrincipal.ForeColor = System.Drawing.SystemColors.Highlight
        Me.FrameContactoPrincipal.Location = New System.Drawing.Point(5, 4)
        Me.FrameContactoPrincipal.Name = "FrameContactoPrincipal"
        Me.FrameContactoPrincipal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrameContactoPrincipal.Size = New System.Drawing.Size(289, 152)
        Me.FrameContactoPrincipal.TabIndex = 0
        Me.FrameContactoPrincipal.TabStop = False
        Me.FrameContactoPrincipal.Text = "Contacto principal"
        '
        'BEMail_18
        '
        Me.BEMail_18.BackColor = System.Drawing.SystemColors.Control
        Me.BEMail_18.Cursor = System.Windows.Forms.Cursors.Default
        Me.BEMail_18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BEMail_18.Image = CType(resources.GetObject("BEMail_18.Image"), System.Drawing.Image)
        Me.BEMail_18.Location = New System.Drawing.Point(258, 125)
        Me.BEMail_18.Name = "BEMail_18"
        Me.BEMail_18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BEMail_18.Size = New System.Drawing.Size(25, 21)
        Me.BEMail_18.TabIndex = 12
        Me.BEMail_18.TabStop = False
        Me.BEMail_18.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BEMail_18.UseVisualStyleBackColor = False
        '
        'tdato_18
        '
        Me.tdato_18.AcceptsReturn = True
        Me.tdato_18.BackColor = System.Drawing.SystemColors.Window
        Me.tdato_18.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tdato_18.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tdato_18.Location = New System.Drawing.Point(81, 125)
        Me.tdato_18.MaxLength = 0
        Me.tdato_18.Name = "tdato_18"
        Me.tdato_18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tdato_18.Size = New System.Drawing.Size(177, 20)
        Me.tdato_18.TabIndex = 11
        Me.tdato_18.Tag = "T.CONTACTO_EMAIL"
        '
        'tdato_17
        '
        Me.tdato_17.AcceptsReturn = True
        Me.tdato_17.BackColor = System.Drawing.SystemColors.Window
        Me.tdato_17.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tdato_17.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tdato_17.Location = New System.Drawing.Point(81, 104)
        Me.tdato_17.MaxLength = 0
        Me.tdato_17.Name = "tdato_17"
        Me.tdato_17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tdato_17.Size = New System.Drawing.Size(201, 20)
        Me.tdato_17.TabIndex = 9
        Me.tdato_17.Tag = "T.CONTACTO_FAX"
        '
        'tdato_26
        '
        Me.tdato_26.AcceptsReturn = True
        Me.tdato_26.BackColor = System.Drawing.SystemColors.Window
        Me.tdato_26.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tdato_26.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tdato_26.Location = New System.Drawing.Point(81, 83)
        Me.tdato_26.MaxLength = 0
        Me.tdato_26.Name = "tdato_26"
        Me.tdato_26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tdato_26.Size = New System.Drawing.Size(201, 20)
        Me.tdato_26.TabIndex = 7
        Me.tdato_26.Tag = "T.CONTACTO_MOVIL"
        '
        'tdato_16
        '
        Me.tdato_16.AcceptsReturn = True
        Me.tdato_16.BackColor = System.Drawing.SystemColors.Window
        Me.tdato_16.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tdato_16.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tdato_16.Location = New System.Drawing.Point(81, 62)
        Me.tdato_16.MaxLength = 0
        Me.tdato_16.Name = "tdato_16"
        Me.tdato_16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tdato_16.Size = New System.Drawing.Size(201, 20)
        Me.tdato_16.TabIndex = 5
        Me.tdato_16.Tag = "T.TFNO_CONTACTO"
        '
        'tdato_15
        '
        Me.tdato_15.AcceptsReturn = True
        Me.tdato_15.BackColor = System.Drawing.SystemColors.Window
        Me.tdato_15.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tdato_15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tdato_15.Location = New System.Drawing.Point(81, 41)
        Me.tdato_15.MaxLength = 0
        Me.tdato_15.Name = "tdato_15"
        Me.tdato_15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tdato_15.Size = New System.Drawing.Size(201, 20)
        Me.tdato_15.TabIndex = 3
        Me.tdato_15.Tag = "T.CONTACTO_CARGO"
        '
        'tdato_14
        '
        Me.tdato_14.AcceptsReturn = True
        Me.tdato_14.BackColor = System.Drawing.SystemColors.Window
        Me.tdato_14.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tdato_14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tdato_14.Location = New System.Drawing.Point(81, 20)
        Me.tdato_14.MaxLength = 0
        Me.tdato_14.Name = "tdato_14"
        Me.tdato_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tdato_14.Size = New System.Drawing.Size(201, 20)
        Me.tdato_14.TabIndex = 1
        Me.tdato_14.Tag = "T.CONTACTO"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label27.Location = New System.Drawing.Point(9, 87)
        Me.Label27.Name = "Label27"
        Me.Label27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label27.Size = New System.Drawing.Size(52, 13)
        Me.Label27.TabIndex = 6
        Me.Label27.Text = "Tel. móvil"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(9, 24)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(44, 13)
        Me.Label15.TabIndex = 0
        Me.Label15.Text = "Nombre"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(9, 45)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(35, 13)
        Me.Label16.TabIndex = 2
        Me.Label16.Text = "Cargo"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(9, 66)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label17.Size = New System.Drawing.Size(49, 13)
        Me.Label17.TabIndex = 4
        Me.Label17.Text = "Teléfono"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(9, 108)
        Me.Label18.Name = "Label18"
        Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label18.Size = New System.Drawing.Size(24, 13)
        Me.Label18.TabIndex = 8
        Me.Label18.Text = "Fax"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(9, 129)
        Me.Label19.Name = "Label19"
        Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label19.Size = New System.Drawing.Size(35, 13)
        Me.Label19.TabIndex = 10
        Me.Label19.Text = "E-mail"
        '
        'TabCondiciones
        '
        Me.TabCondiciones.Controls.Add(Me.SL_Moneda)
        Me.TabCondiciones.Controls.Add(Me.Label200)
        Me.TabCondiciones.Controls.Add(Me.CheckBox8)
        Me.TabCondiciones.Controls.Add(Me.ChMostrarSoloArtTarifa)
        Me.TabCondiciones.Controls.Add(Me.GroupBox10)
        Me.TabCondiciones.Controls.Add(Me.GroupBox9)
        Me.TabCondiciones.Controls.Add(Me.Label167)
        Me.TabCondiciones.Controls.Add(Me.TAlbCFichaCalidad)
        Me.TabCondiciones.Controls.Add(Me.BAlbCFichaCalidad)
        Me.TabCondiciones.Controls.Add(Me.TTarifaLista)
        Me.TabCondiciones.Controls.Add(Me.Label166)
        Me.TabCondiciones.Controls.Add(Me.BTarifaLista)
        Me.TabCondiciones.Controls.Add(Me.BLiqMatanza)
        Me.TabCondiciones.Controls.Add(Me.Label195)
        Me.TabCondiciones.Controls.Add(Me.Label57)
        Me.TabCondiciones.Location = New System.Drawing.Point(4, 22)
        Me.TabCondiciones.Name = "TabCondiciones"
        Me.TabCondiciones.Size = New System.Drawing.Size(827, 351)
        Me.TabCondiciones.TabIndex = 9
        Me.TabCondiciones.Text = "Condiciones"
        Me.TabCondiciones.UseVisualStyleBackColor = True
        '
        'SL_Moneda
        '
        Me.SL_Moneda.Location = New System.Drawing.Point(582, 17)
        Me.SL_Moneda.Name = "SL_Moneda"
        Me.SL_Moneda.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.SL_Moneda.Properties.PopupView = Me.GridView6
        Me.SL_Moneda.Size = New System.Drawing.Size(110, 20)
        Me.SL_Moneda.TabIndex = 45
        Me.SL_Moneda.Tag = "T.DIVISA"
        '
        'GridView6
        '
        Me.GridView6.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView6.Name = "GridView6"
        Me.GridView6.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView6.OptionsView.ShowGroupPanel = False
        '
        'Label200
        '
        Me.Label200.AutoSize = True
        Me.Label200.BackColor = System.Drawing.Color.Transparent
        Me.Label200.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label200.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label200.Location = New System.Drawing.Point(506, 99)
        Me.Label200.Name = "Label200"
        Me.Label200.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label200.Size = New System.Drawing.Size(203, 13)
        Me.Label200.TabIndex = 37
        Me.Label200.Text = "(Tendrá prioridad lo indicado en el centro)"
        '
        'CheckBox8
        '
        Me.CheckBox8.AutoSize = True
        Me.CheckBox8.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox8.Cursor = System.Windows.Forms.Cursors.Default
        Me.CheckBox8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CheckBox8.Location = New System.Drawing.Point(525, 79)
        Me.CheckBox8.Name = "CheckBox8"
        Me.CheckBox8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CheckBox8.Size = New System.Drawing.Size(167, 17)
        Me.CheckBox8.TabIndex = 36
        Me.CheckBox8.Tag = "T.CH_SOLO_ART_TARIFA"
        Me.CheckBox8.Text = "Permitir sólo artículos en tarifa"
        Me.CheckBox8.UseVisualStyleBackColor = False
        '
        'ChMostrarSoloArtTarifa
        '
        Me.ChMostrarSoloArtTarifa.AutoSize = True
        Me.ChMostrarSoloArtTarifa.BackColor = System.Drawing.Color.Transparent
        Me.ChMostrarSoloArtTarifa.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChMostrarSoloArtTarifa.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChMostrarSoloArtTarifa.Location = New System.Drawing.Point(525, 61)
        Me.ChMostrarSoloArtTarifa.Name = "ChMostrarSoloArtTarifa"
        Me.ChMostrarSoloArtTarifa.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChMostrarSoloArtTarifa.Size = New System.Drawing.Size(168, 17)
        Me.ChMostrarSoloArtTarifa.TabIndex = 35
        Me.ChMostrarSoloArtTarifa.Tag = "T.CH_LISTA_ART_TARIFA"
        Me.ChMostrarSoloArtTarifa.Text = "Mostrar sólo artículos en tarifa"
        Me.ChMostrarSoloArtTarifa.UseVisualStyleBackColor = False
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.ChAlbCRequiereContrato)
        Me.GroupBox10.Controls.Add(Me.ChProGenerico)
        Me.GroupBox10.Controls.Add(Me.Label216)
        Me.GroupBox10.Controls.Add(Me.TextBox68)
        Me.GroupBox10.Controls.Add(Me.GroupBox15)
        Me.GroupBox10.Controls.Add(Me.TextBox58)
        Me.GroupBox10.Controls.Add(Me.Label199)
        Me.GroupBox10.Controls.Add(Me.CoTipoOperacionCompra)
        Me.GroupBox10.Controls.Add(Me.TFormaPagoPro)
        Me.GroupBox10.Controls.Add(Me.Label196)
        Me.GroupBox10.Controls.Add(Me.BFormaPagoPro)
        Me.GroupBox10.Controls.Add(Me.TextBox59)
        Me.GroupBox10.Controls.Add(Me.Label197)
        Me.GroupBox10.Controls.Add(Me.TTarifaPro)
        Me.GroupBox10.Controls.Add(Me.BTarifaPro)
        Me.GroupBox10.Controls.Add(Me.LLTarifaPro)
        Me.GroupBox10.Controls.Add(Me.Label184)
        Me.GroupBox10.Location = New System.Drawing.Point(259, 5)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(240, 320)
        Me.GroupBox10.TabIndex = 34
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Proveedor"
        '
        'ChAlbCRequiereContrato
        '
        Me.ChAlbCRequiereContrato.AutoSize = True
        Me.ChAlbCRequiereContrato.BackColor = System.Drawing.Color.Transparent
        Me.ChAlbCRequiereContrato.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChAlbCRequiereContrato.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChAlbCRequiereContrato.Location = New System.Drawing.Point(8, 297)
        Me.ChAlbCRequiereContrato.Name = "ChAlbCRequiereContrato"
        Me.ChAlbCRequiereContrato.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChAlbCRequiereContrato.Size = New System.Drawing.Size(111, 17)
        Me.ChAlbCRequiereContrato.TabIndex = 42
        Me.ChAlbCRequiereContrato.Tag = "T.AlbCContrato"
        Me.ChAlbCRequiereContrato.Text = "Requiere contrato"
        Me.ChAlbCRequiereContrato.UseVisualStyleBackColor = False
        '
        'ChProGenerico
        '
        Me.ChProGenerico.AutoSize = True
        Me.ChProGenerico.BackColor = System.Drawing.Color.Transparent
        Me.ChProGenerico.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChProGenerico.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChProGenerico.Location = New System.Drawing.Point(48, 147)
        Me.ChProGenerico.Name = "ChProGenerico"
        Me.ChProGenerico.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChProGenerico.Size = New System.Drawing.Size(119, 17)
        Me.ChProGenerico.TabIndex = 41
        Me.ChProGenerico.Tag = "T.ProGenerico"
        Me.ChProGenerico.Text = "Proveedor genérico"
        Me.ChProGenerico.UseVisualStyleBackColor = False
        '
        'Label216
        '
        Me.Label216.AutoSize = True
        Me.Label216.BackColor = System.Drawing.Color.Transparent
        Me.Label216.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label216.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label216.Location = New System.Drawing.Point(36, 274)
        Me.Label216.Name = "Label216"
        Me.Label216.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label216.Size = New System.Drawing.Size(72, 13)
        Me.Label216.TabIndex = 39
        Me.Label216.Text = "Serie facturas"
        '
        'TextBox68
        '
        Me.TextBox68.AcceptsReturn = True
        Me.TextBox68.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox68.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBox68.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextBox68.Location = New System.Drawing.Point(109, 271)
        Me.TextBox68.MaxLength = 0
        Me.TextBox68.Name = "TextBox68"
        Me.TextBox68.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox68.Size = New System.Drawing.Size(49, 20)
        Me.TextBox68.TabIndex = 40
        Me.TextBox68.Tag = "T.SERIE_FRAC"
        '
        'GroupBox15
        '
        Me.GroupBox15.Controls.Add(Me.TIdSubclaveIrpf)
        Me.GroupBox15.Controls.Add(Me.TIdClaveIrpf)
        Me.GroupBox15.Controls.Add(Me.TSubclaveIrpf)
        Me.GroupBox15.Controls.Add(Me.TClaveIrpf)
        Me.GroupBox15.Controls.Add(Me.TTipoIrpf)
        Me.GroupBox15.Controls.Add(Me.Label209)
        Me.GroupBox15.Controls.Add(Me.tdato_39)
        Me.GroupBox15.Controls.Add(Me.Label41)
        Me.GroupBox15.Location = New System.Drawing.Point(7, 174)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(225, 92)
        Me.GroupBox15.TabIndex = 38
        Me.GroupBox15.TabStop = False
        Me.GroupBox15.Text = "IRPF"
        '
        'TIdSubclaveIrpf
        '
        Me.TIdSubclaveIrpf.AcceptsReturn = True
        Me.TIdSubclaveIrpf.BackColor = System.Drawing.SystemColors.Window
        Me.TIdSubclaveIrpf.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TIdSubclaveIrpf.Enabled = False
        Me.TIdSubclaveIrpf.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TIdSubclaveIrpf.Location = New System.Drawing.Point(185, 67)
        Me.TIdSubclaveIrpf.MaxLength = 0
        Me.TIdSubclaveIrpf.Name = "TIdSubclaveIrpf"
        Me.TIdSubclaveIrpf.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TIdSubclaveIrpf.Size = New System.Drawing.Size(26, 20)
        Me.TIdSubclaveIrpf.TabIndex = 11
        Me.TIdSubclaveIrpf.Tag = "T.IdSubclaveIrpf"
        '
        'TIdClaveIrpf
        '
        Me.TIdClaveIrpf.AcceptsReturn = True
        Me.TIdClaveIrpf.BackColor = System.Drawing.SystemColors.Window
        Me.TIdClaveIrpf.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TIdClaveIrpf.Enabled = False
        Me.TIdClaveIrpf.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TIdClaveIrpf.Location = New System.Drawing.Point(153, 67)
        Me.TIdClaveIrpf.MaxLength = 0
        Me.TIdClaveIrpf.Name = "TIdClaveIrpf"
        Me.TIdClaveIrpf.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TIdClaveIrpf.Size = New System.Drawing.Size(26, 20)
        Me.TIdClaveIrpf.TabIndex = 10
        Me.TIdClaveIrpf.Tag = "T.IdClaveIrpf"
        '
        'TSubclaveIrpf
        '
        Me.TSubclaveIrpf.AcceptsReturn = True
        Me.TSubclaveIrpf.BackColor = System.Drawing.SystemColors.Window
        Me.TSubclaveIrpf.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TSubclaveIrpf.Enabled = False
        Me.TSubclaveIrpf.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TSubclaveIrpf.Location = New System.Drawing.Point(185, 46)
        Me.TSubclaveIrpf.MaxLength = 0
        Me.TSubclaveIrpf.Name = "TSubclaveIrpf"
        Me.TSubclaveIrpf.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TSubclaveIrpf.Size = New System.Drawing.Size(26, 20)
        Me.TSubclaveIrpf.TabIndex = 7
        Me.TSubclaveIrpf.Tag = ""
        '
        'TClaveIrpf
        '
        Me.TClaveIrpf.AcceptsReturn = True
        Me.TClaveIrpf.BackColor = System.Drawing.SystemColors.Window
        Me.TClaveIrpf.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TClaveIrpf.Enabled = False
        Me.TClaveIrpf.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TClaveIrpf.Location = New System.Drawing.Point(153, 46)
        Me.TClaveIrpf.MaxLength = 0
        Me.TClaveIrpf.Name = "TClaveIrpf"
        Me.TClaveIrpf.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TClaveIrpf.Size = New System.Drawing.Size(26, 20)
        Me.TClaveIrpf.TabIndex = 6
        Me.TClaveIrpf.Tag = ""
        '
        'TTipoIrpf
        '
        Me.TTipoIrpf.AcceptsReturn = True
        Me.TTipoIrpf.BackColor = System.Drawing.SystemColors.Window
        Me.TTipoIrpf.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TTipoIrpf.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TTipoIrpf.Location = New System.Drawing.Point(98, 46)
        Me.TTipoIrpf.MaxLength = 0
        Me.TTipoIrpf.Name = "TTipoIrpf"
        Me.TTipoIrpf.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TTipoIrpf.Size = New System.Drawing.Size(49, 20)
        Me.TTipoIrpf.TabIndex = 5
        Me.TTipoIrpf.Tag = "T.TipoIrpf"
        '
        'Label209
        '
        Me.Label209.AutoSize = True
        Me.Label209.BackColor = System.Drawing.Color.Transparent
        Me.Label209.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label209.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label209.Location = New System.Drawing.Point(29, 49)
        Me.Label209.Name = "Label209"
        Me.Label209.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label209.Size = New System.Drawing.Size(55, 13)
        Me.Label209.TabIndex = 4
        Me.Label209.Text = "Tipo IRPF"
        '
        'tdato_39
        '
        Me.tdato_39.AcceptsReturn = True
        Me.tdato_39.BackColor = System.Drawing.SystemColors.Window
        Me.tdato_39.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tdato_39.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tdato_39.Location = New System.Drawing.Point(98, 20)
        Me.tdato_39.MaxLength = 0
        Me.tdato_39.Name = "tdato_39"
        Me.tdato_39.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tdato_39.Size = New System.Drawing.Size(49, 20)
        Me.tdato_39.TabIndex = 3
        Me.tdato_39.Tag = "T.PORC_RETENCION"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.BackColor = System.Drawing.Color.Transparent
        Me.Label41.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label41.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label41.Location = New System.Drawing.Point(29, 23)
        Me.Label41.Name = "Label41"
        Me.Label41.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label41.Size = New System.Drawing.Size(62, 13)
        Me.Label41.TabIndex = 2
        Me.Label41.Text = "% retención"
        '
        'TextBox58
        '
        Me.TextBox58.AcceptsReturn = True
        Me.TextBox58.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox58.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBox58.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextBox58.Location = New System.Drawing.Point(105, 121)
        Me.TextBox58.MaxLength = 0
        Me.TextBox58.Name = "TextBox58"
        Me.TextBox58.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox58.Size = New System.Drawing.Size(92, 20)
        Me.TextBox58.TabIndex = 37
        Me.TextBox58.Tag = "T.PRO_FACTURA"
        '
        'Label199
        '
        Me.Label199.AutoSize = True
        Me.Label199.BackColor = System.Drawing.Color.Transparent
        Me.Label199.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label199.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label199.Location = New System.Drawing.Point(8, 124)
        Me.Label199.Name = "Label199"
        Me.Label199.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label199.Size = New System.Drawing.Size(92, 13)
        Me.Label199.TabIndex = 36
        Me.Label199.Text = "Proveedor factura"
        '
        'CoTipoOperacionCompra
        '
        Me.CoTipoOperacionCompra.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoTipoOperacionCompra.DropDownWidth = 300
        Me.CoTipoOperacionCompra.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CoTipoOperacionCompra.FormattingEnabled = True
        Me.CoTipoOperacionCompra.Location = New System.Drawing.Point(74, 15)
        Me.CoTipoOperacionCompra.Name = "CoTipoOperacionCompra"
        Me.CoTipoOperacionCompra.Size = New System.Drawing.Size(160, 22)
        Me.CoTipoOperacionCompra.TabIndex = 27
        Me.CoTipoOperacionCompra.Tag = "T.RegIvaCompra"
        '
        'TFormaPagoPro
        '
        Me.TFormaPagoPro.AcceptsReturn = True
        Me.TFormaPagoPro.BackColor = System.Drawing.SystemColors.Window
        Me.TFormaPagoPro.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFormaPagoPro.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFormaPagoPro.Location = New System.Drawing.Point(105, 76)
        Me.TFormaPagoPro.MaxLength = 0
        Me.TFormaPagoPro.Name = "TFormaPagoPro"
        Me.TFormaPagoPro.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFormaPagoPro.Size = New System.Drawing.Size(49, 20)
        Me.TFormaPagoPro.TabIndex = 32
        Me.TFormaPagoPro.Tag = "T.FORMA_PAGO_PRO"
        '
        'Label196
        '
        Me.Label196.AutoSize = True
        Me.Label196.BackColor = System.Drawing.Color.Transparent
        Me.Label196.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label196.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label196.Location = New System.Drawing.Point(36, 80)
        Me.Label196.Name = "Label196"
        Me.Label196.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label196.Size = New System.Drawing.Size(63, 13)
        Me.Label196.TabIndex = 31
        Me.Label196.Text = "Forma pago"
        '
        'BFormaPagoPro
        '
        Me.BFormaPagoPro.BackColor = System.Drawing.SystemColors.Control
        Me.BFormaPagoPro.Cursor = System.Windows.Forms.Cursors.Default
        Me.BFormaPagoPro.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFormaPagoPro.Location = New System.Drawing.Point(154, 76)
        Me.BFormaPagoPro.Name = "BFormaPagoPro"
        Me.BFormaPagoPro.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BFormaPagoPro.Size = New System.Drawing.Size(33, 21)
        Me.BFormaPagoPro.TabIndex = 33
        Me.BFormaPagoPro.TabStop = False
        Me.BFormaPagoPro.Text = "..."
        Me.BFormaPagoPro.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BFormaPagoPro.UseVisualStyleBackColor = False
        '
        'TextBox59
        '
        Me.TextBox59.AcceptsReturn = True
        Me.TextBox59.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox59.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBox59.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextBox59.Location = New System.Drawing.Point(105, 98)
        Me.TextBox59.MaxLength = 0
        Me.TextBox59.Name = "TextBox59"
        Me.TextBox59.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox59.Size = New System.Drawing.Size(82, 20)
        Me.TextBox59.TabIndex = 35
        Me.TextBox59.Tag = "T.DIA_PAGO_PRO"
        '
        'Label197
        '
        Me.Label197.AutoSize = True
        Me.Label197.BackColor = System.Drawing.Color.Transparent
        Me.Label197.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label197.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label197.Location = New System.Drawing.Point(36, 101)
        Me.Label197.Name = "Label197"
        Me.Label197.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label197.Size = New System.Drawing.Size(52, 13)
        Me.Label197.TabIndex = 34
        Me.Label197.Text = "Día pago"
        '
        'TTarifaPro
        '
        Me.TTarifaPro.AcceptsReturn = True
        Me.TTarifaPro.BackColor = System.Drawing.SystemColors.Window
        Me.TTarifaPro.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TTarifaPro.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TTarifaPro.Location = New System.Drawing.Point(105, 53)
        Me.TTarifaPro.MaxLength = 0
        Me.TTarifaPro.Name = "TTarifaPro"
        Me.TTarifaPro.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TTarifaPro.Size = New System.Drawing.Size(49, 20)
        Me.TTarifaPro.TabIndex = 28
        Me.TTarifaPro.Tag = "T.TARIFA_PRO"
        '
        'BTarifaPro
        '
        Me.BTarifaPro.BackColor = System.Drawing.SystemColors.Control
        Me.BTarifaPro.Cursor = System.Windows.Forms.Cursors.Default
        Me.BTarifaPro.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BTarifaPro.Location = New System.Drawing.Point(154, 53)
        Me.BTarifaPro.Name = "BTarifaPro"
        Me.BTarifaPro.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BTarifaPro.Size = New System.Drawing.Size(33, 21)
        Me.BTarifaPro.TabIndex = 29
        Me.BTarifaPro.TabStop = False
        Me.BTarifaPro.Text = "..."
        Me.BTarifaPro.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BTarifaPro.UseVisualStyleBackColor = False
        '
        'LLTarifaPro
        '
        Me.LLTarifaPro.AutoSize = True
        Me.LLTarifaPro.BackColor = System.Drawing.Color.Transparent
        Me.LLTarifaPro.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LLTarifaPro.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LLTarifaPro.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LLTarifaPro.Location = New System.Drawing.Point(36, 56)
        Me.LLTarifaPro.Name = "LLTarifaPro"
        Me.LLTarifaPro.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LLTarifaPro.Size = New System.Drawing.Size(34, 13)
        Me.LLTarifaPro.TabIndex = 27
        Me.LLTarifaPro.Text = "Tarifa"
        '
        'Label184
        '
        Me.Label184.AutoSize = True
        Me.Label184.BackColor = System.Drawing.Color.Transparent
        Me.Label184.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label184.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label184.Location = New System.Drawing.Point(5, 20)
        Me.Label184.Name = "Label184"
        Me.Label184.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label184.Size = New System.Drawing.Size(66, 13)
        Me.Label184.TabIndex = 6
        Me.Label184.Text = "Régimen iva"
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.ChAlbVRequiereContrato)
        Me.GroupBox9.Controls.Add(Me.ChCliGenerico)
        Me.GroupBox9.Controls.Add(Me.ChFraSimplificada)
        Me.GroupBox9.Controls.Add(Me.GroupBox14)
        Me.GroupBox9.Controls.Add(Me.CoTipoOperacionVenta)
        Me.GroupBox9.Controls.Add(Me.Label34)
        Me.GroupBox9.Controls.Add(Me.TTarifa)
        Me.GroupBox9.Controls.Add(Me.BTarifa)
        Me.GroupBox9.Controls.Add(Me.TextBox40)
        Me.GroupBox9.Controls.Add(Me.Label151)
        Me.GroupBox9.Controls.Add(Me.Frame4)
        Me.GroupBox9.Controls.Add(Me.LLTarifa)
        Me.GroupBox9.Controls.Add(Me.TFormaPago)
        Me.GroupBox9.Controls.Add(Me.Label35)
        Me.GroupBox9.Controls.Add(Me.BFormaPago)
        Me.GroupBox9.Controls.Add(Me.tdato_42)
        Me.GroupBox9.Controls.Add(Me.Label44)
        Me.GroupBox9.Controls.Add(Me.LTarifa)
        Me.GroupBox9.Location = New System.Drawing.Point(9, 3)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(244, 322)
        Me.GroupBox9.TabIndex = 33
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Cliente"
        '
        'ChAlbVRequiereContrato
        '
        Me.ChAlbVRequiereContrato.AutoSize = True
        Me.ChAlbVRequiereContrato.BackColor = System.Drawing.Color.Transparent
        Me.ChAlbVRequiereContrato.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChAlbVRequiereContrato.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChAlbVRequiereContrato.Location = New System.Drawing.Point(6, 299)
        Me.ChAlbVRequiereContrato.Name = "ChAlbVRequiereContrato"
        Me.ChAlbVRequiereContrato.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChAlbVRequiereContrato.Size = New System.Drawing.Size(111, 17)
        Me.ChAlbVRequiereContrato.TabIndex = 31
        Me.ChAlbVRequiereContrato.Tag = "T.AlbVContrato"
        Me.ChAlbVRequiereContrato.Text = "Requiere contrato"
        Me.ChAlbVRequiereContrato.UseVisualStyleBackColor = False
        '
        'ChCliGenerico
        '
        Me.ChCliGenerico.AutoSize = True
        Me.ChCliGenerico.BackColor = System.Drawing.Color.Transparent
        Me.ChCliGenerico.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChCliGenerico.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChCliGenerico.Location = New System.Drawing.Point(131, 149)
        Me.ChCliGenerico.Name = "ChCliGenerico"
        Me.ChCliGenerico.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChCliGenerico.Size = New System.Drawing.Size(102, 17)
        Me.ChCliGenerico.TabIndex = 30
        Me.ChCliGenerico.Tag = "T.CliGenerico"
        Me.ChCliGenerico.Text = "Cliente genérico"
        Me.ChCliGenerico.UseVisualStyleBackColor = False
        '
        'ChFraSimplificada
        '
        Me.ChFraSimplificada.AutoSize = True
        Me.ChFraSimplificada.BackColor = System.Drawing.Color.Transparent
        Me.ChFraSimplificada.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChFraSimplificada.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChFraSimplificada.Location = New System.Drawing.Point(5, 149)
        Me.ChFraSimplificada.Name = "ChFraSimplificada"
        Me.ChFraSimplificada.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChFraSimplificada.Size = New System.Drawing.Size(119, 17)
        Me.ChFraSimplificada.TabIndex = 29
        Me.ChFraSimplificada.Tag = "T.Simplificada"
        Me.ChFraSimplificada.Text = "Factura simplificada"
    End Sub

End Class
End Namespace
