Namespace StrTrazabilidad
Partial Class FTercero
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart8()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FTercero))
        GroupBox5.Controls.Add(ChSoloSusArticulos)
        GroupBox5.Controls.Add(BArticulosLista)
        GroupBox5.Controls.Add(BArticulosCopiar)
        GroupBox5.Controls.Add(BArticulosBorrar)
        GroupBox5.Controls.Add(BArticulosEditar)
        GroupBox5.Controls.Add(BArticulosNuevo)
        GroupBox5.Controls.Add(LVArticulos)
        GroupBox5.Dock = System.Windows.Forms.DockStyle.Fill
        GroupBox5.ForeColor = System.Drawing.SystemColors.ControlText
        GroupBox5.Location = New System.Drawing.Point(4, 4)
        GroupBox5.Name = "GroupBox5"
        GroupBox5.RightToLeft = System.Windows.Forms.RightToLeft.No
        GroupBox5.Size = New System.Drawing.Size(819, 343)
        GroupBox5.TabIndex = 1
        GroupBox5.TabStop = False
        ChSoloSusArticulos.AutoSize = True
        ChSoloSusArticulos.BackColor = System.Drawing.Color.Transparent
        ChSoloSusArticulos.Cursor = System.Windows.Forms.Cursors.Default
        ChSoloSusArticulos.ForeColor = System.Drawing.SystemColors.ControlText
        ChSoloSusArticulos.Location = New System.Drawing.Point(365, 19)
        ChSoloSusArticulos.Name = "ChSoloSusArticulos"
        ChSoloSusArticulos.RightToLeft = System.Windows.Forms.RightToLeft.No
        ChSoloSusArticulos.Size = New System.Drawing.Size(145, 17)
        ChSoloSusArticulos.TabIndex = 7
        ChSoloSusArticulos.Tag = "T.SOLO_SUS_ARTICULOS"
        ChSoloSusArticulos.Text = "Permitir sólo sus artículos"
        ChSoloSusArticulos.UseVisualStyleBackColor = False
        BArticulosLista.BackColor = System.Drawing.SystemColors.Control
        BArticulosLista.Cursor = System.Windows.Forms.Cursors.Default
        BArticulosLista.ForeColor = System.Drawing.SystemColors.ControlText
        BArticulosLista.Image = CType(resources.GetObject("BArticulosLista.Image"), System.Drawing.Image)
        BArticulosLista.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        BArticulosLista.Location = New System.Drawing.Point(4, 8)
        BArticulosLista.Name = "BArticulosLista"
        BArticulosLista.RightToLeft = System.Windows.Forms.RightToLeft.No
        BArticulosLista.Size = New System.Drawing.Size(50, 37)
        BArticulosLista.TabIndex = 1
        BArticulosLista.Text = "&Lista"
        BArticulosLista.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        BArticulosLista.UseVisualStyleBackColor = False
        BArticulosCopiar.BackColor = System.Drawing.SystemColors.Control
        BArticulosCopiar.Cursor = System.Windows.Forms.Cursors.Default
        BArticulosCopiar.ForeColor = System.Drawing.SystemColors.ControlText
        BArticulosCopiar.Image = CType(resources.GetObject("BArticulosCopiar.Image"), System.Drawing.Image)
        BArticulosCopiar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        BArticulosCopiar.Location = New System.Drawing.Point(252, 8)
        BArticulosCopiar.Name = "BArticulosCopiar"
        BArticulosCopiar.RightToLeft = System.Windows.Forms.RightToLeft.No
        BArticulosCopiar.Size = New System.Drawing.Size(57, 37)
        BArticulosCopiar.TabIndex = 5
        BArticulosCopiar.Text = "Copiar"
        BArticulosCopiar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        BArticulosCopiar.UseVisualStyleBackColor = False
        BArticulosBorrar.BackColor = System.Drawing.SystemColors.Control
        BArticulosBorrar.Cursor = System.Windows.Forms.Cursors.Default
        BArticulosBorrar.ForeColor = System.Drawing.SystemColors.ControlText
        BArticulosBorrar.Image = CType(resources.GetObject("BArticulosBorrar.Image"), System.Drawing.Image)
        BArticulosBorrar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        BArticulosBorrar.Location = New System.Drawing.Point(176, 8)
        BArticulosBorrar.Name = "BArticulosBorrar"
        BArticulosBorrar.RightToLeft = System.Windows.Forms.RightToLeft.No
        BArticulosBorrar.Size = New System.Drawing.Size(57, 37)
        BArticulosBorrar.TabIndex = 4
        BArticulosBorrar.Text = "&Borrar"
        BArticulosBorrar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        BArticulosBorrar.UseVisualStyleBackColor = False
        BArticulosEditar.BackColor = System.Drawing.SystemColors.Control
        BArticulosEditar.Cursor = System.Windows.Forms.Cursors.Default
        BArticulosEditar.ForeColor = System.Drawing.SystemColors.ControlText
        BArticulosEditar.Image = CType(resources.GetObject("BArticulosEditar.Image"), System.Drawing.Image)
        BArticulosEditar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        BArticulosEditar.Location = New System.Drawing.Point(116, 8)
        BArticulosEditar.Name = "BArticulosEditar"
        BArticulosEditar.RightToLeft = System.Windows.Forms.RightToLeft.No
        BArticulosEditar.Size = New System.Drawing.Size(57, 37)
        BArticulosEditar.TabIndex = 3
        BArticulosEditar.Text = "&Editar"
        BArticulosEditar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        BArticulosEditar.UseVisualStyleBackColor = False
        BArticulosNuevo.BackColor = System.Drawing.SystemColors.Control
        BArticulosNuevo.Cursor = System.Windows.Forms.Cursors.Default
        BArticulosNuevo.ForeColor = System.Drawing.SystemColors.ControlText
        BArticulosNuevo.Image = CType(resources.GetObject("BArticulosNuevo.Image"), System.Drawing.Image)
        BArticulosNuevo.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        BArticulosNuevo.Location = New System.Drawing.Point(60, 8)
        BArticulosNuevo.Name = "BArticulosNuevo"
        BArticulosNuevo.RightToLeft = System.Windows.Forms.RightToLeft.No
        BArticulosNuevo.Size = New System.Drawing.Size(53, 37)
        BArticulosNuevo.TabIndex = 2
        BArticulosNuevo.Text = "&Nuevo"
        BArticulosNuevo.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        BArticulosNuevo.UseVisualStyleBackColor = False
        LVArticulos.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        LVArticulos.BackColor = System.Drawing.SystemColors.Window
        LVArticulos.ForeColor = System.Drawing.SystemColors.WindowText
        LVArticulos.FullRowSelect = True
        LVArticulos.GridLines = True
        LVArticulos.HideSelection = False
        LVArticulos.Location = New System.Drawing.Point(4, 48)
        LVArticulos.Name = "LVArticulos"
        LVArticulos.Size = New System.Drawing.Size(813, 289)
        LVArticulos.TabIndex = 6
        LVArticulos.UseCompatibleStateImageBehavior = False
        LVArticulos.View = System.Windows.Forms.View.Details
        TabIntrastat.Controls.Add(Label137)
        TabIntrastat.Controls.Add(Button7)
        TabIntrastat.Controls.Add(TextBox27)
        TabIntrastat.Controls.Add(Label136)
        TabIntrastat.Controls.Add(Button6)
        TabIntrastat.Controls.Add(TextBox26)
        TabIntrastat.Controls.Add(Label135)
        TabIntrastat.Controls.Add(Button5)
        TabIntrastat.Controls.Add(TextBox25)
        TabIntrastat.Controls.Add(Label134)
        TabIntrastat.Controls.Add(Button4)
        TabIntrastat.Controls.Add(TextBox24)
        TabIntrastat.Controls.Add(Label133)
        TabIntrastat.Controls.Add(Button3)
        TabIntrastat.Controls.Add(TextBox23)
        TabIntrastat.Controls.Add(Label132)
        TabIntrastat.Controls.Add(Button2)
        TabIntrastat.Controls.Add(TextBox22)
        TabIntrastat.Controls.Add(Label131)
        TabIntrastat.Controls.Add(Button1)
        TabIntrastat.Controls.Add(TextBox19)
        TabIntrastat.Location = New System.Drawing.Point(4, 22)
        TabIntrastat.Name = "TabIntrastat"
        TabIntrastat.Size = New System.Drawing.Size(827, 351)
        TabIntrastat.TabIndex = 10
        TabIntrastat.Text = "Intrastat"
        TabIntrastat.UseVisualStyleBackColor = True
        Label137.AutoSize = True
        Label137.BackColor = System.Drawing.Color.Transparent
        Label137.Cursor = System.Windows.Forms.Cursors.Default
        Label137.ForeColor = System.Drawing.SystemColors.Highlight
        Label137.Location = New System.Drawing.Point(21, 183)
        Label137.Name = "Label137"
        Label137.RightToLeft = System.Windows.Forms.RightToLeft.No
        Label137.Size = New System.Drawing.Size(104, 13)
        Label137.TabIndex = 24
        Label137.Text = "Regimen estadístico"
        Button7.BackColor = System.Drawing.SystemColors.Control
        Button7.Cursor = System.Windows.Forms.Cursors.Default
        Button7.ForeColor = System.Drawing.SystemColors.ControlText
        Button7.Location = New System.Drawing.Point(323, 179)
        Button7.Name = "Button7"
        Button7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Button7.Size = New System.Drawing.Size(25, 21)
        Button7.TabIndex = 26
        Button7.TabStop = False
        Button7.Text = "..."
        Button7.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Button7.UseVisualStyleBackColor = False
        TextBox27.AcceptsReturn = True
        TextBox27.BackColor = System.Drawing.SystemColors.Window
        TextBox27.Cursor = System.Windows.Forms.Cursors.IBeam
        TextBox27.ForeColor = System.Drawing.SystemColors.WindowText
        TextBox27.Location = New System.Drawing.Point(162, 180)
        TextBox27.MaxLength = 0
        TextBox27.Name = "TextBox27"
        TextBox27.RightToLeft = System.Windows.Forms.RightToLeft.No
        TextBox27.Size = New System.Drawing.Size(160, 20)
        TextBox27.TabIndex = 25
        TextBox27.Tag = "T.INTRA_CODREGEST"
        Label136.AutoSize = True
        Label136.BackColor = System.Drawing.Color.Transparent
        Label136.Cursor = System.Windows.Forms.Cursors.Default
        Label136.ForeColor = System.Drawing.SystemColors.Highlight
        Label136.Location = New System.Drawing.Point(19, 157)
        Label136.Name = "Label136"
        Label136.RightToLeft = System.Windows.Forms.RightToLeft.No
        Label136.Size = New System.Drawing.Size(126, 13)
        Label136.TabIndex = 21
        Label136.Text = "Naturaleza transacción B"
        Button6.BackColor = System.Drawing.SystemColors.Control
        Button6.Cursor = System.Windows.Forms.Cursors.Default
        Button6.ForeColor = System.Drawing.SystemColors.ControlText
        Button6.Location = New System.Drawing.Point(323, 153)
        Button6.Name = "Button6"
        Button6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Button6.Size = New System.Drawing.Size(25, 21)
        Button6.TabIndex = 23
        Button6.TabStop = False
        Button6.Text = "..."
        Button6.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Button6.UseVisualStyleBackColor = False
        TextBox26.AcceptsReturn = True
        TextBox26.BackColor = System.Drawing.SystemColors.Window
        TextBox26.Cursor = System.Windows.Forms.Cursors.IBeam
        TextBox26.ForeColor = System.Drawing.SystemColors.WindowText
        TextBox26.Location = New System.Drawing.Point(162, 154)
        TextBox26.MaxLength = 0
        TextBox26.Name = "TextBox26"
        TextBox26.RightToLeft = System.Windows.Forms.RightToLeft.No
        TextBox26.Size = New System.Drawing.Size(160, 20)
        TextBox26.TabIndex = 22
        TextBox26.Tag = "T.INTRA_CODNATB"
        Label135.AutoSize = True
        Label135.BackColor = System.Drawing.Color.Transparent
        Label135.Cursor = System.Windows.Forms.Cursors.Default
        Label135.ForeColor = System.Drawing.SystemColors.Highlight
        Label135.Location = New System.Drawing.Point(19, 131)
        Label135.Name = "Label135"
        Label135.RightToLeft = System.Windows.Forms.RightToLeft.No
        Label135.Size = New System.Drawing.Size(126, 13)
        Label135.TabIndex = 18
        Label135.Text = "Naturaleza transacción A"
        Button5.BackColor = System.Drawing.SystemColors.Control
        Button5.Cursor = System.Windows.Forms.Cursors.Default
        Button5.ForeColor = System.Drawing.SystemColors.ControlText
        Button5.Location = New System.Drawing.Point(323, 127)
        Button5.Name = "Button5"
        Button5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Button5.Size = New System.Drawing.Size(25, 21)
        Button5.TabIndex = 20
        Button5.TabStop = False
        Button5.Text = "..."
        Button5.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Button5.UseVisualStyleBackColor = False
        TextBox25.AcceptsReturn = True
        TextBox25.BackColor = System.Drawing.SystemColors.Window
        TextBox25.Cursor = System.Windows.Forms.Cursors.IBeam
        TextBox25.ForeColor = System.Drawing.SystemColors.WindowText
        TextBox25.Location = New System.Drawing.Point(162, 128)
        TextBox25.MaxLength = 0
        TextBox25.Name = "TextBox25"
        TextBox25.RightToLeft = System.Windows.Forms.RightToLeft.No
        TextBox25.Size = New System.Drawing.Size(160, 20)
        TextBox25.TabIndex = 19
        TextBox25.Tag = "T.INTRA_CODNATA"
        Label134.AutoSize = True
        Label134.BackColor = System.Drawing.Color.Transparent
        Label134.Cursor = System.Windows.Forms.Cursors.Default
        Label134.ForeColor = System.Drawing.SystemColors.Highlight
        Label134.Location = New System.Drawing.Point(19, 105)
        Label134.Name = "Label134"
        Label134.RightToLeft = System.Windows.Forms.RightToLeft.No
        Label134.Size = New System.Drawing.Size(129, 13)
        Label134.TabIndex = 15
        Label134.Text = "Condiciones de entrega B"
        Button4.BackColor = System.Drawing.SystemColors.Control
        Button4.Cursor = System.Windows.Forms.Cursors.Default
        Button4.ForeColor = System.Drawing.SystemColors.ControlText
        Button4.Location = New System.Drawing.Point(323, 101)
        Button4.Name = "Button4"
        Button4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Button4.Size = New System.Drawing.Size(25, 21)
        Button4.TabIndex = 17
        Button4.TabStop = False
        Button4.Text = "..."
        Button4.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Button4.UseVisualStyleBackColor = False
        TextBox24.AcceptsReturn = True
        TextBox24.BackColor = System.Drawing.SystemColors.Window
        TextBox24.Cursor = System.Windows.Forms.Cursors.IBeam
        TextBox24.ForeColor = System.Drawing.SystemColors.WindowText
        TextBox24.Location = New System.Drawing.Point(162, 102)
        TextBox24.MaxLength = 0
        TextBox24.Name = "TextBox24"
        TextBox24.RightToLeft = System.Windows.Forms.RightToLeft.No
        TextBox24.Size = New System.Drawing.Size(160, 20)
        TextBox24.TabIndex = 16
        TextBox24.Tag = "T.INTRA_CODENTB"
        Label133.AutoSize = True
        Label133.BackColor = System.Drawing.Color.Transparent
        Label133.Cursor = System.Windows.Forms.Cursors.Default
        Label133.ForeColor = System.Drawing.SystemColors.Highlight
        Label133.Location = New System.Drawing.Point(19, 79)
        Label133.Name = "Label133"
        Label133.RightToLeft = System.Windows.Forms.RightToLeft.No
        Label133.Size = New System.Drawing.Size(129, 13)
        Label133.TabIndex = 12
        Label133.Text = "Condiciones de entrega A"
        Button3.BackColor = System.Drawing.SystemColors.Control
        Button3.Cursor = System.Windows.Forms.Cursors.Default
        Button3.ForeColor = System.Drawing.SystemColors.ControlText
        Button3.Location = New System.Drawing.Point(323, 75)
        Button3.Name = "Button3"
        Button3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Button3.Size = New System.Drawing.Size(25, 21)
        Button3.TabIndex = 14
        Button3.TabStop = False
        Button3.Text = "..."
        Button3.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Button3.UseVisualStyleBackColor = False
        TextBox23.AcceptsReturn = True
        TextBox23.BackColor = System.Drawing.SystemColors.Window
        TextBox23.Cursor = System.Windows.Forms.Cursors.IBeam
        TextBox23.ForeColor = System.Drawing.SystemColors.WindowText
        TextBox23.Location = New System.Drawing.Point(162, 76)
        TextBox23.MaxLength = 0
        TextBox23.Name = "TextBox23"
        TextBox23.RightToLeft = System.Windows.Forms.RightToLeft.No
        TextBox23.Size = New System.Drawing.Size(160, 20)
        TextBox23.TabIndex = 13
        TextBox23.Tag = "T.INTRA_CODENTA"
        Label132.AutoSize = True
        Label132.BackColor = System.Drawing.Color.Transparent
        Label132.Cursor = System.Windows.Forms.Cursors.Default
        Label132.ForeColor = System.Drawing.SystemColors.Highlight
        Label132.Location = New System.Drawing.Point(19, 53)
        Label132.Name = "Label132"
        Label132.RightToLeft = System.Windows.Forms.RightToLeft.No
        Label132.Size = New System.Drawing.Size(93, 13)
        Label132.TabIndex = 9
        Label132.Text = "Tipo de transporte"
        Button2.BackColor = System.Drawing.SystemColors.Control
        Button2.Cursor = System.Windows.Forms.Cursors.Default
        Button2.ForeColor = System.Drawing.SystemColors.ControlText
        Button2.Location = New System.Drawing.Point(323, 49)
        Button2.Name = "Button2"
        Button2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Button2.Size = New System.Drawing.Size(25, 21)
        Button2.TabIndex = 11
        Button2.TabStop = False
        Button2.Text = "..."
        Button2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Button2.UseVisualStyleBackColor = False
        TextBox22.AcceptsReturn = True
        TextBox22.BackColor = System.Drawing.SystemColors.Window
        TextBox22.Cursor = System.Windows.Forms.Cursors.IBeam
        TextBox22.ForeColor = System.Drawing.SystemColors.WindowText
        TextBox22.Location = New System.Drawing.Point(162, 50)
        TextBox22.MaxLength = 0
        TextBox22.Name = "TextBox22"
        TextBox22.RightToLeft = System.Windows.Forms.RightToLeft.No
        TextBox22.Size = New System.Drawing.Size(160, 20)
        TextBox22.TabIndex = 10
        TextBox22.Tag = "T.INTRA_TIPTRA"
        Label131.AutoSize = True
        Label131.BackColor = System.Drawing.Color.Transparent
        Label131.Cursor = System.Windows.Forms.Cursors.Default
        Label131.ForeColor = System.Drawing.SystemColors.Highlight
        Label131.Location = New System.Drawing.Point(19, 27)
        Label131.Name = "Label131"
        Label131.RightToLeft = System.Windows.Forms.RightToLeft.No
        Label131.Size = New System.Drawing.Size(95, 13)
        Label131.TabIndex = 6
        Label131.Text = "Puerto/Aeropuerto"
        Button1.BackColor = System.Drawing.SystemColors.Control
        Button1.Cursor = System.Windows.Forms.Cursors.Default
        Button1.ForeColor = System.Drawing.SystemColors.ControlText
        Button1.Location = New System.Drawing.Point(323, 23)
        Button1.Name = "Button1"
        Button1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Button1.Size = New System.Drawing.Size(25, 21)
        Button1.TabIndex = 8
        Button1.TabStop = False
        Button1.Text = "..."
        Button1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Button1.UseVisualStyleBackColor = False
        TextBox19.AcceptsReturn = True
        TextBox19.BackColor = System.Drawing.SystemColors.Window
        TextBox19.Cursor = System.Windows.Forms.Cursors.IBeam
        TextBox19.ForeColor = System.Drawing.SystemColors.WindowText
        TextBox19.Location = New System.Drawing.Point(162, 24)
        TextBox19.MaxLength = 0
        TextBox19.Name = "TextBox19"
        TextBox19.RightToLeft = System.Windows.Forms.RightToLeft.No
        TextBox19.Size = New System.Drawing.Size(160, 20)
        TextBox19.TabIndex = 7
        TextBox19.Tag = "T.INTRA_PUERTO"
        TabDomBanc.Controls.Add(PanelDomiciliaciones)
        TabDomBanc.Controls.Add(Label168)
        TabDomBanc.Controls.Add(TIban)
        TabDomBanc.Controls.Add(LComprobacionOk)
        TabDomBanc.Controls.Add(Label150)
        TabDomBanc.Controls.Add(TextBox39)
        TabDomBanc.Controls.Add(Label149)
        TabDomBanc.Controls.Add(TextBox38)
        TabDomBanc.Controls.Add(Label148)
        TabDomBanc.Controls.Add(TextBox37)
        TabDomBanc.Controls.Add(Label147)
        TabDomBanc.Controls.Add(TextBox36)
        TabDomBanc.Controls.Add(BDomPago)
        TabDomBanc.Location = New System.Drawing.Point(4, 22)
        TabDomBanc.Name = "TabDomBanc"
        TabDomBanc.Size = New System.Drawing.Size(827, 351)
        TabDomBanc.TabIndex = 11
        TabDomBanc.Text = "Dom.Banc."
        TabDomBanc.UseVisualStyleBackColor = True
        PanelDomiciliaciones.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        PanelDomiciliaciones.Location = New System.Drawing.Point(9, 80)
        PanelDomiciliaciones.Name = "PanelDomiciliaciones"
        PanelDomiciliaciones.Size = New System.Drawing.Size(799, 233)
        PanelDomiciliaciones.TabIndex = 20
        Label168.AutoSize = True
        Label168.BackColor = System.Drawing.Color.Transparent
        Label168.Cursor = System.Windows.Forms.Cursors.Default
        Label168.ForeColor = System.Drawing.SystemColors.Highlight
        Label168.Location = New System.Drawing.Point(378, 57)
        Label168.Name = "Label168"
        Label168.RightToLeft = System.Windows.Forms.RightToLeft.No
        Label168.Size = New System.Drawing.Size(32, 13)
        Label168.TabIndex = 18
        Label168.Text = "IBAN"
        TIban.AcceptsReturn = True
        TIban.BackColor = System.Drawing.SystemColors.Window
        TIban.Cursor = System.Windows.Forms.Cursors.IBeam
        TIban.ForeColor = System.Drawing.SystemColors.WindowText
        TIban.Location = New System.Drawing.Point(422, 54)
        TIban.MaxLength = 0
        TIban.Name = "TIban"
        TIban.RightToLeft = System.Windows.Forms.RightToLeft.No
        TIban.Size = New System.Drawing.Size(212, 20)
        TIban.TabIndex = 19
        TIban.Tag = "T.C_IBAN"
        LComprobacionOk.AutoSize = True
        LComprobacionOk.BackColor = System.Drawing.Color.Transparent
        LComprobacionOk.Cursor = System.Windows.Forms.Cursors.Default
        LComprobacionOk.ForeColor = System.Drawing.SystemColors.Highlight
        LComprobacionOk.Location = New System.Drawing.Point(268, 57)
        LComprobacionOk.Name = "LComprobacionOk"
        LComprobacionOk.RightToLeft = System.Windows.Forms.RightToLeft.No
        LComprobacionOk.Size = New System.Drawing.Size(13, 13)
        LComprobacionOk.TabIndex = 17
        LComprobacionOk.Text = ".."
        Label150.AutoSize = True
        Label150.BackColor = System.Drawing.Color.Transparent
        Label150.Cursor = System.Windows.Forms.Cursors.Default
        Label150.ForeColor = System.Drawing.SystemColors.Highlight
        Label150.Location = New System.Drawing.Point(141, 38)
        Label150.Name = "Label150"
        Label150.RightToLeft = System.Windows.Forms.RightToLeft.No
        Label150.Size = New System.Drawing.Size(41, 13)
        Label150.TabIndex = 15
        Label150.Text = "Cuenta"
        TextBox39.AcceptsReturn = True
        TextBox39.BackColor = System.Drawing.SystemColors.Window
        TextBox39.Cursor = System.Windows.Forms.Cursors.IBeam
        TextBox39.ForeColor = System.Drawing.SystemColors.WindowText
        TextBox39.Location = New System.Drawing.Point(145, 54)
        TextBox39.MaxLength = 0
        TextBox39.Name = "TextBox39"
        TextBox39.RightToLeft = System.Windows.Forms.RightToLeft.No
        TextBox39.Size = New System.Drawing.Size(117, 20)
        TextBox39.TabIndex = 16
        TextBox39.Tag = "T.C_NUMERO"
        Label149.AutoSize = True
        Label149.BackColor = System.Drawing.Color.Transparent
        Label149.Cursor = System.Windows.Forms.Cursors.Default
        Label149.ForeColor = System.Drawing.SystemColors.Highlight
        Label149.Location = New System.Drawing.Point(107, 38)
        Label149.Name = "Label149"
        Label149.RightToLeft = System.Windows.Forms.RightToLeft.No
        Label149.Size = New System.Drawing.Size(22, 13)
        Label149.TabIndex = 13
        Label149.Text = "DC"
        TextBox38.AcceptsReturn = True
        TextBox38.BackColor = System.Drawing.SystemColors.Window
        TextBox38.Cursor = System.Windows.Forms.Cursors.IBeam
        TextBox38.ForeColor = System.Drawing.SystemColors.WindowText
        TextBox38.Location = New System.Drawing.Point(111, 54)
        TextBox38.MaxLength = 0
        TextBox38.Name = "TextBox38"
        TextBox38.RightToLeft = System.Windows.Forms.RightToLeft.No
        TextBox38.Size = New System.Drawing.Size(28, 20)
        TextBox38.TabIndex = 14
        TextBox38.Tag = "T.C_DIGITO"
        Label148.AutoSize = True
        Label148.BackColor = System.Drawing.Color.Transparent
        Label148.Cursor = System.Windows.Forms.Cursors.Default
        Label148.ForeColor = System.Drawing.SystemColors.Highlight
        Label148.Location = New System.Drawing.Point(57, 38)
        Label148.Name = "Label148"
        Label148.RightToLeft = System.Windows.Forms.RightToLeft.No
        Label148.Size = New System.Drawing.Size(48, 13)
        Label148.TabIndex = 11
        Label148.Text = "Sucursal"
        TextBox37.AcceptsReturn = True
        TextBox37.BackColor = System.Drawing.SystemColors.Window
        TextBox37.Cursor = System.Windows.Forms.Cursors.IBeam
        TextBox37.ForeColor = System.Drawing.SystemColors.WindowText
        TextBox37.Location = New System.Drawing.Point(61, 54)
        TextBox37.MaxLength = 0
        TextBox37.Name = "TextBox37"
        TextBox37.RightToLeft = System.Windows.Forms.RightToLeft.No
        TextBox37.Size = New System.Drawing.Size(44, 20)
        TextBox37.TabIndex = 12
        TextBox37.Tag = "T.C_OFICINA"
        Label147.AutoSize = True
        Label147.BackColor = System.Drawing.Color.Transparent
        Label147.Cursor = System.Windows.Forms.Cursors.Default
        Label147.ForeColor = System.Drawing.SystemColors.Highlight
        Label147.Location = New System.Drawing.Point(6, 38)
        Label147.Name = "Label147"
        Label147.RightToLeft = System.Windows.Forms.RightToLeft.No
        Label147.Size = New System.Drawing.Size(38, 13)
        Label147.TabIndex = 9
        Label147.Text = "Banco"
        TextBox36.AcceptsReturn = True
        TextBox36.BackColor = System.Drawing.SystemColors.Window
        TextBox36.Cursor = System.Windows.Forms.Cursors.IBeam
        TextBox36.ForeColor = System.Drawing.SystemColors.WindowText
        TextBox36.Location = New System.Drawing.Point(9, 54)
        TextBox36.MaxLength = 0
        TextBox36.Name = "TextBox36"
        TextBox36.RightToLeft = System.Windows.Forms.RightToLeft.No
        TextBox36.Size = New System.Drawing.Size(46, 20)
        TextBox36.TabIndex = 10
        TextBox36.Tag = "T.C_BANCO"
        BDomPago.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        BDomPago.Location = New System.Drawing.Point(9, 3)
        BDomPago.Name = "BDomPago"
        BDomPago.Size = New System.Drawing.Size(25, 23)
        BDomPago.TabIndex = 0
        BDomPago.Text = "..."
        BDomPago.UseVisualStyleBackColor = True
        TabObservacion.Controls.Add(TObservaciones)
        TabObservacion.Location = New System.Drawing.Point(4, 22)
        TabObservacion.Name = "TabObservacion"
        TabObservacion.Padding = New System.Windows.Forms.Padding(4)
        TabObservacion.Size = New System.Drawing.Size(827, 351)
        TabObservacion.TabIndex = 13
        TabObservacion.Text = "Observaciones"
        TabObservacion.UseVisualStyleBackColor = True
        TObservaciones.AcceptsReturn = True
        TObservaciones.BackColor = System.Drawing.SystemColors.Window
        TObservaciones.Cursor = System.Windows.Forms.Cursors.IBeam
        TObservaciones.Dock = System.Windows.Forms.DockStyle.Fill
        TObservaciones.ForeColor = System.Drawing.SystemColors.WindowText
        TObservaciones.Location = New System.Drawing.Point(4, 4)
        TObservaciones.MaxLength = 0
        TObservaciones.Multiline = True
        TObservaciones.Name = "TObservaciones"
        TObservaciones.RightToLeft = System.Windows.Forms.RightToLeft.No
        TObservaciones.Size = New System.Drawing.Size(819, 343)
        TObservaciones.TabIndex = 17
        TObservaciones.Tag = "T.OBSERVACIONES"
        TabLog.Controls.Add(GroupBox12)
        TabLog.Controls.Add(FrAlta)
        TabLog.Location = New System.Drawing.Point(4, 22)
        TabLog.Name = "TabLog"
        TabLog.Size = New System.Drawing.Size(827, 351)
        TabLog.TabIndex = 14
        TabLog.Text = "Log"
        TabLog.UseVisualStyleBackColor = True
        GroupBox12.BackColor = System.Drawing.Color.Transparent
        GroupBox12.Controls.Add(TextBox60)
        GroupBox12.Controls.Add(TextBox61)
        GroupBox12.Controls.Add(Label201)
        GroupBox12.Controls.Add(Label202)
        GroupBox12.Enabled = False
        GroupBox12.ForeColor = System.Drawing.SystemColors.ControlText
        GroupBox12.Location = New System.Drawing.Point(194, 13)
        GroupBox12.Name = "GroupBox12"
        GroupBox12.RightToLeft = System.Windows.Forms.RightToLeft.No
        GroupBox12.Size = New System.Drawing.Size(168, 65)
        GroupBox12.TabIndex = 23
        GroupBox12.TabStop = False
        GroupBox12.Text = "Modificación"
        TextBox60.AcceptsReturn = True
        TextBox60.BackColor = System.Drawing.SystemColors.Window
        TextBox60.Cursor = System.Windows.Forms.Cursors.IBeam
        TextBox60.Enabled = False
        TextBox60.ForeColor = System.Drawing.SystemColors.WindowText
        TextBox60.Location = New System.Drawing.Point(52, 36)
        TextBox60.MaxLength = 0
        TextBox60.Name = "TextBox60"
        TextBox60.RightToLeft = System.Windows.Forms.RightToLeft.No
        TextBox60.Size = New System.Drawing.Size(109, 20)
        TextBox60.TabIndex = 3
        TextBox60.Tag = "T.USUARIOModifica"
        TextBox61.AcceptsReturn = True
        TextBox61.BackColor = System.Drawing.SystemColors.Window
        TextBox61.Cursor = System.Windows.Forms.Cursors.IBeam
        TextBox61.Enabled = False
        TextBox61.ForeColor = System.Drawing.SystemColors.WindowText
        TextBox61.Location = New System.Drawing.Point(52, 15)
        TextBox61.MaxLength = 0
        TextBox61.Name = "TextBox61"
        TextBox61.RightToLeft = System.Windows.Forms.RightToLeft.No
        TextBox61.Size = New System.Drawing.Size(109, 20)
        TextBox61.TabIndex = 1
        TextBox61.Tag = "T.FechaModifica"
        Label201.AutoSize = True
        Label201.BackColor = System.Drawing.Color.Transparent
        Label201.Cursor = System.Windows.Forms.Cursors.Default
        Label201.ForeColor = System.Drawing.SystemColors.Highlight
        Label201.Location = New System.Drawing.Point(4, 40)
        Label201.Name = "Label201"
        Label201.RightToLeft = System.Windows.Forms.RightToLeft.No
        Label201.Size = New System.Drawing.Size(43, 13)
        Label201.TabIndex = 2
        Label201.Text = "Usuario"
        Label202.AutoSize = True
        Label202.BackColor = System.Drawing.Color.Transparent
        Label202.Cursor = System.Windows.Forms.Cursors.Default
        Label202.ForeColor = System.Drawing.SystemColors.Highlight
        Label202.Location = New System.Drawing.Point(4, 19)
        Label202.Name = "Label202"
        Label202.RightToLeft = System.Windows.Forms.RightToLeft.No
        Label202.Size = New System.Drawing.Size(37, 13)
        Label202.TabIndex = 0
        Label202.Text = "Fecha"
        StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {LCampo})
        StatusStrip1.Location = New System.Drawing.Point(0, 550)
        StatusStrip1.Name = "StatusStrip1"
        StatusStrip1.Size = New System.Drawing.Size(851, 22)
        StatusStrip1.TabIndex = 36
        StatusStrip1.Text = "StatusStrip1"
        LCampo.Name = "LCampo"
        LCampo.Size = New System.Drawing.Size(46, 17)
        LCampo.Tag = ""
        LCampo.Text = "Campo"
        BVinculos.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        BVinculos.Image = My.Resources.Imagenes.link
        BVinculos.Location = New System.Drawing.Point(771, 142)
        BVinculos.Name = "BVinculos"
        BVinculos.Size = New System.Drawing.Size(33, 23)
        BVinculos.TabIndex = 39
        BVinculos.UseVisualStyleBackColor = True
        BCancelar.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        BCancelar.BackColor = System.Drawing.SystemColors.Control
        BCancelar.Cursor = System.Windows.Forms.Cursors.Default
        BCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        BCancelar.ForeColor = System.Drawing.SystemColors.ControlText
        BCancelar.Image = CType(resources.GetObject("BCancelar.Image"), System.Drawing.Image)
        BCancelar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        BCancelar.Location = New System.Drawing.Point(767, 58)
        BCancelar.Name = "BCancelar"
        BCancelar.RightToLeft = System.Windows.Forms.RightToLeft.No
        BCancelar.Size = New System.Drawing.Size(81, 37)
        BCancelar.TabIndex = 38
        BCancelar.Text = "&Cancelar"
        BCancelar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        BCancelar.UseVisualStyleBackColor = False
        BAceptar.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        BAceptar.BackColor = System.Drawing.SystemColors.Control
        BAceptar.Cursor = System.Windows.Forms.Cursors.Default
        BAceptar.ForeColor = System.Drawing.SystemColors.ControlText
        BAceptar.Image = CType(resources.GetObject("BAceptar.Image"), System.Drawing.Image)
        BAceptar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        BAceptar.Location = New System.Drawing.Point(767, 12)
        BAceptar.Name = "BAceptar"
        BAceptar.RightToLeft = System.Windows.Forms.RightToLeft.No
        BAceptar.Size = New System.Drawing.Size(81, 41)
        BAceptar.TabIndex = 37
        BAceptar.Text = "(F3) &Aceptar"
        BAceptar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        BAceptar.UseVisualStyleBackColor = False
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(851, 572)
        Me.Controls.Add(BVinculos)
        Me.Controls.Add(BCancelar)
        Me.Controls.Add(BAceptar)
        Me.Controls.Add(StatusStrip1)
        Me.Controls.Add(SSTab1)
        Me.Controls.Add(FrPrincipal)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "FTercero"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Ficha de tercero"
        FrPrincipal.ResumeLayout(False)
        FrPrincipal.PerformLayout()
        CType(SL_TipoFamilia.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(GridView9, System.ComponentModel.ISupportInitialize).EndInit()
        FrAlta.ResumeLayout(False)
        FrAlta.PerformLayout()
        SSTab1.ResumeLayout(False)
        TabDireccion.ResumeLayout(False)
        TabControl1.ResumeLayout(False)
        TabDireccionPrincipal.ResumeLayout(False)
        GrDireccion.ResumeLayout(False)
        GrDireccion.PerformLayout()
        CType(SL_Idioma.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(GridView7, System.ComponentModel.ISupportInitialize).EndInit()
        FrNuestroCodigo.ResumeLayout(False)
        FrNuestroCodigo.PerformLayout()
        TabDireccion2.ResumeLayout(False)
        GroupBox6.ResumeLayout(False)
        GroupBox6.PerformLayout()
        TabContactos.ResumeLayout(False)
        Frame2.ResumeLayout(False)
        Frame2.PerformLayout()
        FrameContactoPrincipal.ResumeLayout(False)
        FrameContactoPrincipal.PerformLayout()
        TabCondiciones.ResumeLayout(False)
        TabCondiciones.PerformLayout()
        CType(SL_Moneda.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(GridView6, System.ComponentModel.ISupportInitialize).EndInit()
        GroupBox10.ResumeLayout(False)
        GroupBox10.PerformLayout()
        GroupBox15.ResumeLayout(False)
        GroupBox15.PerformLayout()
        GroupBox9.ResumeLayout(False)
        GroupBox9.PerformLayout()
        GroupBox14.ResumeLayout(False)
        GroupBox14.PerformLayout()
        Frame4.ResumeLayout(False)
        Frame4.PerformLayout()
        TabCliente.ResumeLayout(False)
        TabCCliente.ResumeLayout(False)
        TabPrincipal.ResumeLayout(False)
        GroupBox1.ResumeLayout(False)
        GroupBox1.PerformLayout()
        CType(SL_LineasCalculadas.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(GridView8, System.ComponentModel.ISupportInitialize).EndInit()
        GroupBox3.ResumeLayout(False)
        GroupBox3.PerformLayout()
        Frame3.ResumeLayout(False)
        Frame3.PerformLayout()
        TabCredito.ResumeLayout(False)
        TabCredito.PerformLayout()
        GrA3erp.ResumeLayout(False)
        GrA3erp.PerformLayout()
        ToolStrip1.ResumeLayout(False)
        ToolStrip1.PerformLayout()
        TabAlarmas.ResumeLayout(False)
        TabAlarmas.PerformLayout()
        TabEdi.ResumeLayout(False)
        FrEdi.ResumeLayout(False)
        FrEdi.PerformLayout()
        GroupBox13.ResumeLayout(False)
        GroupBox13.PerformLayout()
        Frame6.ResumeLayout(False)
        Frame6.PerformLayout()
        Frame5.ResumeLayout(False)
        Frame5.PerformLayout()
        TabObservaciones.ResumeLayout(False)
        CType(Me.XtraTabC_Observaciones, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabC_Observaciones.ResumeLayout(False)
        Me.XtraTabPageObsPedido.ResumeLayout(False)
        CType(Me.TObsPedV.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPageObsPreparacion.ResumeLayout(False)
        CType(Me.TObsPrepPedV.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelObsPreparacion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPageObsAlbV.ResumeLayout(False)
        CType(Me.TObsAlbV.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelObsAlbV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelObsAlbV.ResumeLayout(False)
        Me.XtraTabPageObsFra1.ResumeLayout(False)
        CType(Me.TObsFraV1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelObsFra1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelObsFra1.ResumeLayout(False)
        Me.XtraTabPageObsFra2.ResumeLayout(False)
        CType(Me.TObsFraV2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelObsFra2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelObsFra2.ResumeLayout(False)
        TabCentros.ResumeLayout(False)
        FrCentros.ResumeLayout(False)
        GrCentrosDefecto.ResumeLayout(False)
        GrCentrosDefecto.PerformLayout()
        TabInfo.ResumeLayout(False)
        FrInfAdicional.ResumeLayout(False)
        FrInfAdicional.PerformLayout()
        GroupBox8.ResumeLayout(False)
        GroupBox8.PerformLayout()
        GroupBox7.ResumeLayout(False)
        GroupBox7.PerformLayout()
        TabContabilidad.ResumeLayout(False)
        CType(Me.XtraTabCContabilidad, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabCContabilidad.ResumeLayout(False)
        Me.XtraTabPageContabilidadCliente.ResumeLayout(False)
        GrAnaliticaCli.ResumeLayout(False)
        GrAnaliticaCli.PerformLayout()
        CType(SL_CentroCoste3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SL_CentroCoste2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SL_CentroCoste.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SearchLookUpEdit1View, System.ComponentModel.ISupportInitialize).EndInit()
        GroupBox2.ResumeLayout(False)
        GroupBox2.PerformLayout()
        Me.XtraTabPageContabilidadProveedor.ResumeLayout(False)
        GroupBox16.ResumeLayout(False)
        GroupBox16.PerformLayout()
        CType(SL_CentroCostePro3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(GridView3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SL_CentroCostePro2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(GridView4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SL_CentroCostePro.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(GridView5, System.ComponentModel.ISupportInitialize).EndInit()
        GroupBox4.ResumeLayout(False)
        GroupBox4.PerformLayout()
        CType(PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        PanelControl1.ResumeLayout(False)
        PanelControl1.PerformLayout()
        TabArticulos.ResumeLayout(False)
        GroupBox5.ResumeLayout(False)
        GroupBox5.PerformLayout()
        TabIntrastat.ResumeLayout(False)
        TabIntrastat.PerformLayout()
        TabDomBanc.ResumeLayout(False)
        TabDomBanc.PerformLayout()
        CType(PanelDomiciliaciones, System.ComponentModel.ISupportInitialize).EndInit()
        TabObservacion.ResumeLayout(False)
        TabObservacion.PerformLayout()
        TabLog.ResumeLayout(False)
        GroupBox12.ResumeLayout(False)
        GroupBox12.PerformLayout()
        StatusStrip1.ResumeLayout(False)
        StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
