Namespace StrTrazabilidad
Partial Class FTercero
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()
        Me.Label50.TabIndex = 0
        Me.Label50.Text = "Albarán"
        Me.TabCredito.Controls.Add(Me.TextBox1)
        Me.TabCredito.Controls.Add(Me.TImporteAlarma)
        Me.TabCredito.Controls.Add(Me.LImporteAlarma)
        Me.TabCredito.Controls.Add(Me.GrA3erp)
        Me.TabCredito.Controls.Add(Me.Label165)
        Me.TabCredito.Controls.Add(Me.Label160)
        Me.TabCredito.Controls.Add(Me.LCCImpAsegurado)
        Me.TabCredito.Controls.Add(Me.TCCImpConcedido)
        Me.TabCredito.Controls.Add(Me.Label159)
        Me.TabCredito.Controls.Add(Me.TCCImpSolicitado)
        Me.TabCredito.Controls.Add(Me.Label158)
        Me.TabCredito.Controls.Add(Me.Label157)
        Me.TabCredito.Controls.Add(Me.TCCCobertura)
        Me.TabCredito.Controls.Add(Me.Label156)
        Me.TabCredito.Controls.Add(Me.TCCFechaBaja)
        Me.TabCredito.Controls.Add(Me.Label155)
        Me.TabCredito.Controls.Add(Me.TCCFechaAlta)
        Me.TabCredito.Controls.Add(Me.Label154)
        Me.TabCredito.Controls.Add(Me.TCCFechaSolicitud)
        Me.TabCredito.Controls.Add(Me.Label153)
        Me.TabCredito.Controls.Add(Me.TCCSeguro)
        Me.TabCredito.Controls.Add(Me.Label152)
        Me.TabCredito.Location = New System.Drawing.Point(4, 22)
        Me.TabCredito.Name = "TabCredito"
        Me.TabCredito.Size = New System.Drawing.Size(811, 317)
        Me.TabCredito.TabIndex = 3
        Me.TabCredito.Text = "Crédito"
        Me.TabCredito.UseVisualStyleBackColor = True
        '
        'TImporteAlarma
        '
        Me.TImporteAlarma.AcceptsReturn = True
        Me.TImporteAlarma.BackColor = System.Drawing.SystemColors.Window
        Me.TImporteAlarma.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TImporteAlarma.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TImporteAlarma.Location = New System.Drawing.Point(113, 232)
        Me.TImporteAlarma.MaxLength = 0
        Me.TImporteAlarma.Name = "TImporteAlarma"
        Me.TImporteAlarma.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TImporteAlarma.Size = New System.Drawing.Size(111, 20)
        Me.TImporteAlarma.TabIndex = 44
        Me.TImporteAlarma.Tag = "T.CC_IMP_ALARMA"
        '
        'LImporteAlarma
        '
        Me.LImporteAlarma.AutoSize = True
        Me.LImporteAlarma.BackColor = System.Drawing.Color.Transparent
        Me.LImporteAlarma.Cursor = System.Windows.Forms.Cursors.Default
        Me.LImporteAlarma.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LImporteAlarma.Location = New System.Drawing.Point(16, 235)
        Me.LImporteAlarma.Name = "LImporteAlarma"
        Me.LImporteAlarma.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LImporteAlarma.Size = New System.Drawing.Size(76, 13)
        Me.LImporteAlarma.TabIndex = 43
        Me.LImporteAlarma.Text = "Importe alarma"
        '
        'GrA3erp
        '
        Me.GrA3erp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrA3erp.Controls.Add(Me.BNexusRiesgo)
        Me.GrA3erp.Controls.Add(Me.NexusNEnCarteraVencido)
        Me.GrA3erp.Controls.Add(Me.NexusEnCarteraVencido)
        Me.GrA3erp.Controls.Add(Me.NexusNEnCartera)
        Me.GrA3erp.Controls.Add(Me.BNexusEnCartera)
        Me.GrA3erp.Controls.Add(Me.Label207)
        Me.GrA3erp.Controls.Add(Me.NexusEnCartera)
        Me.GrA3erp.Controls.Add(Me.NexusNRiesgoVencido)
        Me.GrA3erp.Controls.Add(Me.NexusNPteCobroVencido)
        Me.GrA3erp.Controls.Add(Me.NexusNDescontadoVencido)
        Me.GrA3erp.Controls.Add(Me.NexusNPteRecibirVencido)
        Me.GrA3erp.Controls.Add(Me.Label203)
        Me.GrA3erp.Controls.Add(Me.NexusRiesgoVencido)
        Me.GrA3erp.Controls.Add(Me.NexusPteCobroVencido)
        Me.GrA3erp.Controls.Add(Me.NexusDescontadoVencido)
        Me.GrA3erp.Controls.Add(Me.NexusPteRecibirVencido)
        Me.GrA3erp.Controls.Add(Me.Label198)
        Me.GrA3erp.Controls.Add(Me.ToolStrip1)
        Me.GrA3erp.Controls.Add(Me.NexusNRiesgo)
        Me.GrA3erp.Controls.Add(Me.NexusNPteCobro)
        Me.GrA3erp.Controls.Add(Me.NexusNDescontado)
        Me.GrA3erp.Controls.Add(Me.NexusNPteRecibir)
        Me.GrA3erp.Controls.Add(Me.Label192)
        Me.GrA3erp.Controls.Add(Me.NexusRiesgo)
        Me.GrA3erp.Controls.Add(Me.BNexusPteCobro)
        Me.GrA3erp.Controls.Add(Me.Label190)
        Me.GrA3erp.Controls.Add(Me.NexusPteCobro)
        Me.GrA3erp.Controls.Add(Me.BNexusDescontado)
        Me.GrA3erp.Controls.Add(Me.Label187)
        Me.GrA3erp.Controls.Add(Me.NexusDescontado)
        Me.GrA3erp.Controls.Add(Me.BNexusPteRecibir)
        Me.GrA3erp.Controls.Add(Me.Label185)
        Me.GrA3erp.Controls.Add(Me.NexusPteRecibir)
        Me.GrA3erp.Location = New System.Drawing.Point(292, 68)
        Me.GrA3erp.Name = "GrA3erp"
        Me.GrA3erp.Size = New System.Drawing.Size(453, 195)
        Me.GrA3erp.TabIndex = 42
        Me.GrA3erp.TabStop = False
        Me.GrA3erp.Text = "a3ERP"
        '
        'BNexusRiesgo
        '
        Me.BNexusRiesgo.BackColor = System.Drawing.SystemColors.Control
        Me.BNexusRiesgo.Cursor = System.Windows.Forms.Cursors.Default
        Me.BNexusRiesgo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BNexusRiesgo.Location = New System.Drawing.Point(254, 146)
        Me.BNexusRiesgo.Name = "BNexusRiesgo"
        Me.BNexusRiesgo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BNexusRiesgo.Size = New System.Drawing.Size(33, 21)
        Me.BNexusRiesgo.TabIndex = 73
        Me.BNexusRiesgo.TabStop = False
        Me.BNexusRiesgo.Text = "..."
        Me.BNexusRiesgo.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BNexusRiesgo.UseVisualStyleBackColor = False
        '
        'NexusNEnCarteraVencido
        '
        Me.NexusNEnCarteraVencido.BackColor = System.Drawing.Color.Transparent
        Me.NexusNEnCarteraVencido.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.NexusNEnCarteraVencido.Cursor = System.Windows.Forms.Cursors.Default
        Me.NexusNEnCarteraVencido.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NexusNEnCarteraVencido.Location = New System.Drawing.Point(303, 82)
        Me.NexusNEnCarteraVencido.Name = "NexusNEnCarteraVencido"
        Me.NexusNEnCarteraVencido.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NexusNEnCarteraVencido.Size = New System.Drawing.Size(33, 20)
        Me.NexusNEnCarteraVencido.TabIndex = 72
        Me.NexusNEnCarteraVencido.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'NexusEnCarteraVencido
        '
        Me.NexusEnCarteraVencido.BackColor = System.Drawing.Color.Transparent
        Me.NexusEnCarteraVencido.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.NexusEnCarteraVencido.Cursor = System.Windows.Forms.Cursors.Default
        Me.NexusEnCarteraVencido.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NexusEnCarteraVencido.Location = New System.Drawing.Point(338, 82)
        Me.NexusEnCarteraVencido.Name = "NexusEnCarteraVencido"
        Me.NexusEnCarteraVencido.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NexusEnCarteraVencido.Size = New System.Drawing.Size(94, 20)
        Me.NexusEnCarteraVencido.TabIndex = 71
        Me.NexusEnCarteraVencido.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'NexusNEnCartera
        '
        Me.NexusNEnCartera.BackColor = System.Drawing.Color.Transparent
        Me.NexusNEnCartera.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.NexusNEnCartera.Cursor = System.Windows.Forms.Cursors.Default
        Me.NexusNEnCartera.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NexusNEnCartera.Location = New System.Drawing.Point(112, 82)
        Me.NexusNEnCartera.Name = "NexusNEnCartera"
        Me.NexusNEnCartera.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NexusNEnCartera.Size = New System.Drawing.Size(33, 20)
        Me.NexusNEnCartera.TabIndex = 70
        Me.NexusNEnCartera.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BNexusEnCartera
        '
        Me.BNexusEnCartera.BackColor = System.Drawing.SystemColors.Control
        Me.BNexusEnCartera.Cursor = System.Windows.Forms.Cursors.Default
        Me.BNexusEnCartera.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BNexusEnCartera.Location = New System.Drawing.Point(254, 81)
        Me.BNexusEnCartera.Name = "BNexusEnCartera"
        Me.BNexusEnCartera.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BNexusEnCartera.Size = New System.Drawing.Size(33, 21)
        Me.BNexusEnCartera.TabIndex = 69
        Me.BNexusEnCartera.TabStop = False
        Me.BNexusEnCartera.Text = "..."
        Me.BNexusEnCartera.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BNexusEnCartera.UseVisualStyleBackColor = False
        '
        'Label207
        '
        Me.Label207.AutoSize = True
        Me.Label207.BackColor = System.Drawing.Color.Transparent
        Me.Label207.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label207.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label207.Location = New System.Drawing.Point(5, 86)
        Me.Label207.Name = "Label207"
        Me.Label207.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label207.Size = New System.Drawing.Size(94, 13)
        Me.Label207.TabIndex = 68
        Me.Label207.Text = "Efectos en cartera"
        Me.ToolTip1.SetToolTip(Me.Label207, "Efectos recibidos no descontados ni cobrados")
        '
        'NexusEnCartera
        '
        Me.NexusEnCartera.BackColor = System.Drawing.Color.Transparent
        Me.NexusEnCartera.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.NexusEnCartera.Cursor = System.Windows.Forms.Cursors.Default
        Me.NexusEnCartera.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NexusEnCartera.Location = New System.Drawing.Point(148, 82)
        Me.NexusEnCartera.Name = "NexusEnCartera"
        Me.NexusEnCartera.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NexusEnCartera.Size = New System.Drawing.Size(104, 20)
        Me.NexusEnCartera.TabIndex = 67
        Me.NexusEnCartera.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'NexusNRiesgoVencido
        '
        Me.NexusNRiesgoVencido.BackColor = System.Drawing.Color.Transparent
        Me.NexusNRiesgoVencido.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.NexusNRiesgoVencido.Cursor = System.Windows.Forms.Cursors.Default
        Me.NexusNRiesgoVencido.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NexusNRiesgoVencido.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NexusNRiesgoVencido.Location = New System.Drawing.Point(303, 146)
        Me.NexusNRiesgoVencido.Name = "NexusNRiesgoVencido"
        Me.NexusNRiesgoVencido.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NexusNRiesgoVencido.Size = New System.Drawing.Size(33, 20)
        Me.NexusNRiesgoVencido.TabIndex = 66
        Me.NexusNRiesgoVencido.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'NexusNPteCobroVencido
        '
        Me.NexusNPteCobroVencido.BackColor = System.Drawing.Color.Transparent
        Me.NexusNPteCobroVencido.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.NexusNPteCobroVencido.Cursor = System.Windows.Forms.Cursors.Default
        Me.NexusNPteCobroVencido.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NexusNPteCobroVencido.Location = New System.Drawing.Point(303, 125)
        Me.NexusNPteCobroVencido.Name = "NexusNPteCobroVencido"
        Me.NexusNPteCobroVencido.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NexusNPteCobroVencido.Size = New System.Drawing.Size(33, 20)
        Me.NexusNPteCobroVencido.TabIndex = 65
        Me.NexusNPteCobroVencido.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'NexusNDescontadoVencido
        '
        Me.NexusNDescontadoVencido.BackColor = System.Drawing.Color.Transparent
        Me.NexusNDescontadoVencido.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.NexusNDescontadoVencido.Cursor = System.Windows.Forms.Cursors.Default
        Me.NexusNDescontadoVencido.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NexusNDescontadoVencido.Location = New System.Drawing.Point(303, 104)
        Me.NexusNDescontadoVencido.Name = "NexusNDescontadoVencido"
        Me.NexusNDescontadoVencido.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NexusNDescontadoVencido.Size = New System.Drawing.Size(33, 20)
        Me.NexusNDescontadoVencido.TabIndex = 64
        Me.NexusNDescontadoVencido.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'NexusNPteRecibirVencido
        '
        Me.NexusNPteRecibirVencido.BackColor = System.Drawing.Color.Transparent
        Me.NexusNPteRecibirVencido.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.NexusNPteRecibirVencido.Cursor = System.Windows.Forms.Cursors.Default
        Me.NexusNPteRecibirVencido.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NexusNPteRecibirVencido.Location = New System.Drawing.Point(303, 60)
        Me.NexusNPteRecibirVencido.Name = "NexusNPteRecibirVencido"
        Me.NexusNPteRecibirVencido.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NexusNPteRecibirVencido.Size = New System.Drawing.Size(33, 20)
        Me.NexusNPteRecibirVencido.TabIndex = 63
        Me.NexusNPteRecibirVencido.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label203
        '
        Me.Label203.AutoSize = True
        Me.Label203.BackColor = System.Drawing.Color.Transparent
        Me.Label203.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label203.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label203.Location = New System.Drawing.Point(319, 43)
        Me.Label203.Name = "Label203"
        Me.Label203.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label203.Size = New System.Drawing.Size(89, 13)
        Me.Label203.TabIndex = 62
        Me.Label203.Text = "Efectos vencidos"
        '
        'NexusRiesgoVencido
        '
        Me.NexusRiesgoVencido.BackColor = System.Drawing.Color.Transparent
        Me.NexusRiesgoVencido.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.NexusRiesgoVencido.Cursor = System.Windows.Forms.Cursors.Default
        Me.NexusRiesgoVencido.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NexusRiesgoVencido.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NexusRiesgoVencido.Location = New System.Drawing.Point(338, 146)
        Me.NexusRiesgoVencido.Name = "NexusRiesgoVencido"
        Me.NexusRiesgoVencido.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NexusRiesgoVencido.Size = New System.Drawing.Size(94, 20)
        Me.NexusRiesgoVencido.TabIndex = 61
        Me.NexusRiesgoVencido.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'NexusPteCobroVencido
        '
        Me.NexusPteCobroVencido.BackColor = System.Drawing.Color.Transparent
        Me.NexusPteCobroVencido.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.NexusPteCobroVencido.Cursor = System.Windows.Forms.Cursors.Default
        Me.NexusPteCobroVencido.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NexusPteCobroVencido.Location = New System.Drawing.Point(338, 125)
        Me.NexusPteCobroVencido.Name = "NexusPteCobroVencido"
        Me.NexusPteCobroVencido.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NexusPteCobroVencido.Size = New System.Drawing.Size(94, 20)
        Me.NexusPteCobroVencido.TabIndex = 60
        Me.NexusPteCobroVencido.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'NexusDescontadoVencido
        '
        Me.NexusDescontadoVencido.BackColor = System.Drawing.Color.Transparent
        Me.NexusDescontadoVencido.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.NexusDescontadoVencido.Cursor = System.Windows.Forms.Cursors.Default
        Me.NexusDescontadoVencido.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NexusDescontadoVencido.Location = New System.Drawing.Point(338, 104)
        Me.NexusDescontadoVencido.Name = "NexusDescontadoVencido"
        Me.NexusDescontadoVencido.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NexusDescontadoVencido.Size = New System.Drawing.Size(94, 20)
        Me.NexusDescontadoVencido.TabIndex = 59
        Me.NexusDescontadoVencido.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'NexusPteRecibirVencido
        '
        Me.NexusPteRecibirVencido.BackColor = System.Drawing.Color.Transparent
        Me.NexusPteRecibirVencido.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.NexusPteRecibirVencido.Cursor = System.Windows.Forms.Cursors.Default
        Me.NexusPteRecibirVencido.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NexusPteRecibirVencido.Location = New System.Drawing.Point(338, 60)
        Me.NexusPteRecibirVencido.Name = "NexusPteRecibirVencido"
        Me.NexusPteRecibirVencido.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NexusPteRecibirVencido.Size = New System.Drawing.Size(94, 20)
        Me.NexusPteRecibirVencido.TabIndex = 58
        Me.NexusPteRecibirVencido.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label198
        '
        Me.Label198.AutoSize = True
        Me.Label198.BackColor = System.Drawing.Color.Transparent
        Me.Label198.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label198.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label198.Location = New System.Drawing.Point(144, 43)
        Me.Label198.Name = "Label198"
        Me.Label198.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label198.Size = New System.Drawing.Size(91, 13)
        Me.Label198.TabIndex = 57
        Me.Label198.Text = "Todos los efectos"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_Nexus})
        Me.ToolStrip1.Location = New System.Drawing.Point(3, 16)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(447, 25)
        Me.ToolStrip1.TabIndex = 56
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'TSB_Nexus
        '
        Me.TSB_Nexus.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_Nexus.Image = My.Resources.Imagenes.RehacerLista_16
        Me.TSB_Nexus.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Nexus.Name = "TSB_Nexus"
        Me.TSB_Nexus.Size = New System.Drawing.Size(23, 22)
        Me.TSB_Nexus.Text = "Actualizar datos"
        '
        'NexusNRiesgo
        '
        Me.NexusNRiesgo.BackColor = System.Drawing.Color.Transparent
        Me.NexusNRiesgo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.NexusNRiesgo.Cursor = System.Windows.Forms.Cursors.Default
        Me.NexusNRiesgo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NexusNRiesgo.Location = New System.Drawing.Point(112, 146)
        Me.NexusNRiesgo.Name = "NexusNRiesgo"
        Me.NexusNRiesgo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NexusNRiesgo.Size = New System.Drawing.Size(33, 20)
        Me.NexusNRiesgo.TabIndex = 55
        Me.NexusNRiesgo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'NexusNPteCobro
        '
        Me.NexusNPteCobro.BackColor = System.Drawing.Color.Transparent
        Me.NexusNPteCobro.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.NexusNPteCobro.Cursor = System.Windows.Forms.Cursors.Default
        Me.NexusNPteCobro.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NexusNPteCobro.Location = New System.Drawing.Point(112, 125)
        Me.NexusNPteCobro.Name = "NexusNPteCobro"
        Me.NexusNPteCobro.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NexusNPteCobro.Size = New System.Drawing.Size(33, 20)
        Me.NexusNPteCobro.TabIndex = 54
        Me.NexusNPteCobro.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'NexusNDescontado
        '
        Me.NexusNDescontado.BackColor = System.Drawing.Color.Transparent
        Me.NexusNDescontado.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.NexusNDescontado.Cursor = System.Windows.Forms.Cursors.Default
        Me.NexusNDescontado.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NexusNDescontado.Location = New System.Drawing.Point(112, 104)
        Me.NexusNDescontado.Name = "NexusNDescontado"
        Me.NexusNDescontado.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NexusNDescontado.Size = New System.Drawing.Size(33, 20)
        Me.NexusNDescontado.TabIndex = 53
        Me.NexusNDescontado.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'NexusNPteRecibir
        '
        Me.NexusNPteRecibir.BackColor = System.Drawing.Color.Transparent
        Me.NexusNPteRecibir.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.NexusNPteRecibir.Cursor = System.Windows.Forms.Cursors.Default
        Me.NexusNPteRecibir.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NexusNPteRecibir.Location = New System.Drawing.Point(112, 60)
        Me.NexusNPteRecibir.Name = "NexusNPteRecibir"
        Me.NexusNPteRecibir.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NexusNPteRecibir.Size = New System.Drawing.Size(33, 20)
        Me.NexusNPteRecibir.TabIndex = 52
        Me.NexusNPteRecibir.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label192
        '
        Me.Label192.AutoSize = True
        Me.Label192.BackColor = System.Drawing.Color.Transparent
        Me.Label192.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label192.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label192.Location = New System.Drawing.Point(5, 107)
        Me.Label192.Name = "Label192"
        Me.Label192.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label192.Size = New System.Drawing.Size(107, 13)
        Me.Label192.TabIndex = 50
        Me.Label192.Text = "Efectos descontados"
        Me.ToolTip1.SetToolTip(Me.Label192, "Efectos cobrados al descuento (sólo debería haber no vencidos)")
        '
        'NexusRiesgo
        '
        Me.NexusRiesgo.BackColor = System.Drawing.Color.Transparent
        Me.NexusRiesgo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.NexusRiesgo.Cursor = System.Windows.Forms.Cursors.Default
        Me.NexusRiesgo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NexusRiesgo.Location = New System.Drawing.Point(148, 146)
        Me.NexusRiesgo.Name = "NexusRiesgo"
        Me.NexusRiesgo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NexusRiesgo.Size = New System.Drawing.Size(104, 20)
        Me.NexusRiesgo.TabIndex = 49
        Me.NexusRiesgo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BNexusPteCobro
        '
        Me.BNexusPteCobro.BackColor = System.Drawing.SystemColors.Control
        Me.BNexusPteCobro.Cursor = System.Windows.Forms.Cursors.Default
        Me.BNexusPteCobro.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BNexusPteCobro.Location = New System.Drawing.Point(254, 124)
        Me.BNexusPteCobro.Name = "BNexusPteCobro"
        Me.BNexusPteCobro.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BNexusPteCobro.Size = New System.Drawing.Size(33, 21)
        Me.BNexusPteCobro.TabIndex = 48
        Me.BNexusPteCobro.TabStop = False
        Me.BNexusPteCobro.Text = "..."
        Me.BNexusPteCobro.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BNexusPteCobro.UseVisualStyleBackColor = False
        '
        'Label190
        '
        Me.Label190.AutoSize = True
        Me.Label190.BackColor = System.Drawing.Color.Transparent
        Me.Label190.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label190.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label190.Location = New System.Drawing.Point(5, 149)
        Me.Label190.Name = "Label190"
        Me.Label190.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label190.Size = New System.Drawing.Size(88, 13)
        Me.Label190.TabIndex = 47
        Me.Label190.Text = "Riesgo en Nexus"
        Me.ToolTip1.SetToolTip(Me.Label190, "Efectos descontados no vencidos + pendiente cobro")
        '
        'NexusPteCobro
        '
        Me.NexusPteCobro.BackColor = System.Drawing.Color.Transparent
        Me.NexusPteCobro.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.NexusPteCobro.Cursor = System.Windows.Forms.Cursors.Default
        Me.NexusPteCobro.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NexusPteCobro.Location = New System.Drawing.Point(148, 125)
        Me.NexusPteCobro.Name = "NexusPteCobro"
        Me.NexusPteCobro.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NexusPteCobro.Size = New System.Drawing.Size(104, 20)
        Me.NexusPteCobro.TabIndex = 46
        Me.NexusPteCobro.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BNexusDescontado
        '
        Me.BNexusDescontado.BackColor = System.Drawing.SystemColors.Control
        Me.BNexusDescontado.Cursor = System.Windows.Forms.Cursors.Default
        Me.BNexusDescontado.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BNexusDescontado.Location = New System.Drawing.Point(254, 103)
        Me.BNexusDescontado.Name = "BNexusDescontado"
        Me.BNexusDescontado.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BNexusDescontado.Size = New System.Drawing.Size(33, 21)
        Me.BNexusDescontado.TabIndex = 45
        Me.BNexusDescontado.TabStop = False
        Me.BNexusDescontado.Text = "..."
        Me.BNexusDescontado.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BNexusDescontado.UseVisualStyleBackColor = False
        '
        'Label187
        '
        Me.Label187.AutoSize = True
        Me.Label187.BackColor = System.Drawing.Color.Transparent
        Me.Label187.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label187.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label187.Location = New System.Drawing.Point(5, 127)
        Me.Label187.Name = "Label187"
        Me.Label187.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label187.Size = New System.Drawing.Size(85, 13)
        Me.Label187.TabIndex = 44
        Me.Label187.Text = "Pendiente cobro"
        Me.ToolTip1.SetToolTip(Me.Label187, "Pendiente de recibir + en cartera + transferencias o contado pendiente (no incluy" &
        "e lo descontado)")
        '
        'NexusDescontado
        '
        Me.NexusDescontado.BackColor = System.Drawing.Color.Transparent
        Me.NexusDescontado.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.NexusDescontado.Cursor = System.Windows.Forms.Cursors.Default
        Me.NexusDescontado.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NexusDescontado.Location = New System.Drawing.Point(148, 104)
        Me.NexusDescontado.Name = "NexusDescontado"
        Me.NexusDescontado.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NexusDescontado.Size = New System.Drawing.Size(104, 20)
        Me.NexusDescontado.TabIndex = 43
        Me.NexusDescontado.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BNexusPteRecibir
        '
        Me.BNexusPteRecibir.BackColor = System.Drawing.SystemColors.Control
        Me.BNexusPteRecibir.Cursor = System.Windows.Forms.Cursors.Default
        Me.BNexusPteRecibir.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BNexusPteRecibir.Location = New System.Drawing.Point(254, 59)
        Me.BNexusPteRecibir.Name = "BNexusPteRecibir"
        Me.BNexusPteRecibir.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BNexusPteRecibir.Size = New System.Drawing.Size(33, 21)
        Me.BNexusPteRecibir.TabIndex = 42
        Me.BNexusPteRecibir.TabStop = False
        Me.BNexusPteRecibir.Text = "..."
        Me.BNexusPteRecibir.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BNexusPteRecibir.UseVisualStyleBackColor = False
        '
        'Label185
        '
        Me.Label185.AutoSize = True
        Me.Label185.BackColor = System.Drawing.Color.Transparent
        Me.Label185.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label185.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label185.Location = New System.Drawing.Point(5, 64)
        Me.Label185.Name = "Label185"
        Me.Label185.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label185.Size = New System.Drawing.Size(86, 13)
        Me.Label185.TabIndex = 41
        Me.Label185.Text = "Pendiente recibir"
        Me.ToolTip1.SetToolTip(Me.Label185, "Efectos marcados para recibir")
        '
        'NexusPteRecibir
        '
        Me.NexusPteRecibir.BackColor = System.Drawing.Color.Transparent
        Me.NexusPteRecibir.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.NexusPteRecibir.Cursor = System.Windows.Forms.Cursors.Default
        Me.NexusPteRecibir.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NexusPteRecibir.Location = New System.Drawing.Point(148, 60)
        Me.NexusPteRecibir.Name = "NexusPteRecibir"
        Me.NexusPteRecibir.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NexusPteRecibir.Size = New System.Drawing.Size(104, 20)
        Me.NexusPteRecibir.TabIndex = 40
        Me.NexusPteRecibir.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox1
        '
        Me.TextBox1.AcceptsReturn = True
        Me.TextBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox1.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBox1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextBox1.Location = New System.Drawing.Point(459, 21)
        Me.TextBox1.MaxLength = 0
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox1.Size = New System.Drawing.Size(329, 20)
        Me.TextBox1.TabIndex = 41
        Me.TextBox1.Tag = "T.CC_CODIGO"
        '
        'Label165
        '
        Me.Label165.AutoSize = True
        Me.Label165.BackColor = System.Drawing.Color.Transparent
        Me.Label165.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label165.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label165.Location = New System.Drawing.Point(285, 24)
        Me.Label165.Name = "Label165"
        Me.Label165.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label165.Size = New System.Drawing.Size(168, 13)
        Me.Label165.TabIndex = 40
        Me.Label165.Text = "Código del cliente en la compañía"
        '
        'Label160
        '
        Me.Label160.AutoSize = True
        Me.Label160.BackColor = System.Drawing.Color.Transparent
        Me.Label160.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label160.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label160.Location = New System.Drawing.Point(16, 196)
        Me.Label160.Name = "Label160"
        Me.Label160.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label160.Size = New System.Drawing.Size(95, 13)
        Me.Label160.TabIndex = 39
        Me.Label160.Text = "Importe asegurado"
        '
        'LCCImpAsegurado
        '
        Me.LCCImpAsegurado.BackColor = System.Drawing.Color.Transparent
        Me.LCCImpAsegurado.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LCCImpAsegurado.Cursor = System.Windows.Forms.Cursors.Default
        Me.LCCImpAsegurado.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LCCImpAsegurado.Location = New System.Drawing.Point(113, 193)
        Me.LCCImpAsegurado.Name = "LCCImpAsegurado"
        Me.LCCImpAsegurado.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LCCImpAsegurado.Size = New System.Drawing.Size(111, 20)
        Me.LCCImpAsegurado.TabIndex = 38
        Me.LCCImpAsegurado.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TCCImpConcedido
        '
        Me.TCCImpConcedido.AcceptsReturn = True
        Me.TCCImpConcedido.BackColor = System.Drawing.SystemColors.Window
        Me.TCCImpConcedido.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TCCImpConcedido.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TCCImpConcedido.Location = New System.Drawing.Point(113, 171)
        Me.TCCImpConcedido.MaxLength = 0
        Me.TCCImpConcedido.Name = "TCCImpConcedido"
        Me.TCCImpConcedido.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TCCImpConcedido.Size = New System.Drawing.Size(111, 20)
        Me.TCCImpConcedido.TabIndex = 37
        Me.TCCImpConcedido.Tag = "T.CC_IMP_CONCEDIDO"
        '
        'Label159
        '
        Me.Label159.AutoSize = True
        Me.Label159.BackColor = System.Drawing.Color.Transparent
        Me.Label159.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label159.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label159.Location = New System.Drawing.Point(16, 174)
        Me.Label159.Name = "Label159"
        Me.Label159.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label159.Size = New System.Drawing.Size(95, 13)
        Me.Label159.TabIndex = 36
        Me.Label159.Text = "Importe concedido"
        '
        'TCCImpSolicitado
        '
        Me.TCCImpSolicitado.AcceptsReturn = True
        Me.TCCImpSolicitado.BackColor = System.Drawing.SystemColors.Window
        Me.TCCImpSolicitado.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TCCImpSolicitado.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TCCImpSolicitado.Location = New System.Drawing.Point(113, 149)
        Me.TCCImpSolicitado.MaxLength = 0
        Me.TCCImpSolicitado.Name = "TCCImpSolicitado"
        Me.TCCImpSolicitado.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TCCImpSolicitado.Size = New System.Drawing.Size(111, 20)
        Me.TCCImpSolicitado.TabIndex = 35
        Me.TCCImpSolicitado.Tag = "T.CC_IMP_SOLICITADO"
        '
        'Label158
        '
        Me.Label158.AutoSize = True
        Me.Label158.BackColor = System.Drawing.Color.Transparent
        Me.Label158.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label158.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label158.Location = New System.Drawing.Point(16, 152)
        Me.Label158.Name = "Label158"
        Me.Label158.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label158.Size = New System.Drawing.Size(89, 13)
        Me.Label158.TabIndex = 34
        Me.Label158.Text = "Importe solicitado"
        '
        'Label157
        '
        Me.Label157.AutoSize = True
        Me.Label157.BackColor = System.Drawing.Color.Transparent
        Me.Label157.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label157.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label157.Location = New System.Drawing.Point(230, 112)
        Me.Label157.Name = "Label157"
        Me.Label157.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label157.Size = New System.Drawing.Size(15, 13)
        Me.Label157.TabIndex = 33
        Me.Label157.Text = "%"
        '
        'TCCCobertura
        '
        Me.TCCCobertura.AcceptsReturn = True
        Me.TCCCobertura.BackColor = System.Drawing.SystemColors.Window
        Me.TCCCobertura.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TCCCobertura.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TCCCobertura.Location = New System.Drawing.Point(113, 109)
        Me.TCCCobertura.MaxLength = 0
        Me.TCCCobertura.Name = "TCCCobertura"
        Me.TCCCobertura.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TCCCobertura.Size = New System.Drawing.Size(111, 20)
        Me.TCCCobertura.TabIndex = 32
        Me.TCCCobertura.Tag = "T.CC_COBERTURA"
        '
        'Label156
        '
        Me.Label156.AutoSize = True
        Me.Label156.BackColor = System.Drawing.Color.Transparent
        Me.Label156.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label156.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label156.Location = New System.Drawing.Point(16, 112)
        Me.Label156.Name = "Label156"
        Me.Label156.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label156.Size = New System.Drawing.Size(53, 13)
        Me.Label156.TabIndex = 31
        Me.Label156.Text = "Cobertura"
        '
        'TCCFechaBaja
        '
        Me.TCCFechaBaja.AcceptsReturn = True
        Me.TCCFechaBaja.BackColor = System.Drawing.SystemColors.Window
        Me.TCCFechaBaja.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TCCFechaBaja.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TCCFechaBaja.Location = New System.Drawing.Point(113, 87)
        Me.TCCFechaBaja.MaxLength = 0
        Me.TCCFechaBaja.Name = "TCCFechaBaja"
        Me.TCCFechaBaja.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TCCFechaBaja.Size = New System.Drawing.Size(111, 20)
        Me.TCCFechaBaja.TabIndex = 30
        Me.TCCFechaBaja.Tag = "T.CC_FECHA_BAJA"
        '
        'Label155
        '
        Me.Label155.AutoSize = True
        Me.Label155.BackColor = System.Drawing.Color.Transparent
        Me.Label155.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label155.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label155.Location = New System.Drawing.Point(16, 90)
        Me.Label155.Name = "Label155"
        Me.Label155.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label155.Size = New System.Drawing.Size(75, 13)
        Me.Label155.TabIndex = 29
        Me.Label155.Text = "Fecha de baja"
        '
        'TCCFechaAlta
        '
        Me.TCCFechaAlta.AcceptsReturn = True
        Me.TCCFechaAlta.BackColor = System.Drawing.SystemColors.Window
        Me.TCCFechaAlta.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TCCFechaAlta.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TCCFechaAlta.Location = New System.Drawing.Point(113, 65)
        Me.TCCFechaAlta.MaxLength = 0
        Me.TCCFechaAlta.Name = "TCCFechaAlta"
        Me.TCCFechaAlta.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TCCFechaAlta.Size = New System.Drawing.Size(111, 20)
        Me.TCCFechaAlta.TabIndex = 28
        Me.TCCFechaAlta.Tag = "T.CC_FECHA_ALTA"
        '
        'Label154
        '
        Me.Label154.AutoSize = True
        Me.Label154.BackColor = System.Drawing.Color.Transparent
        Me.Label154.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label154.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label154.Location = New System.Drawing.Point(16, 68)
        Me.Label154.Name = "Label154"
        Me.Label154.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label154.Size = New System.Drawing.Size(72, 13)
        Me.Label154.TabIndex = 27
        Me.Label154.Text = "Fecha de alta"
        '
        'TCCFechaSolicitud
        '
        Me.TCCFechaSolicitud.AcceptsReturn = True
        Me.TCCFechaSolicitud.BackColor = System.Drawing.SystemColors.Window
        Me.TCCFechaSolicitud.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TCCFechaSolicitud.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TCCFechaSolicitud.Location = New System.Drawing.Point(113, 44)
        Me.TCCFechaSolicitud.MaxLength = 0
        Me.TCCFechaSolicitud.Name = "TCCFechaSolicitud"
        Me.TCCFechaSolicitud.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TCCFechaSolicitud.Size = New System.Drawing.Size(111, 20)
        Me.TCCFechaSolicitud.TabIndex = 26
        Me.TCCFechaSolicitud.Tag = "T.CC_FECHA_SOLICIT"
        '
        'Label153
        '
        Me.Label153.AutoSize = True
        Me.Label153.BackColor = System.Drawing.Color.Transparent
        Me.Label153.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label153.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label153.Location = New System.Drawing.Point(16, 46)
        Me.Label153.Name = "Label153"
        Me.Label153.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label153.Size = New System.Drawing.Size(93, 13)
        Me.Label153.TabIndex = 25
        Me.Label153.Text = "Fecha de solicitud"
        '
        'TCCSeguro
        '
        Me.TCCSeguro.AcceptsReturn = True
        Me.TCCSeguro.BackColor = System.Drawing.SystemColors.Window
        Me.TCCSeguro.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TCCSeguro.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TCCSeguro.Location = New System.Drawing.Point(113, 21)
        Me.TCCSeguro.MaxLength = 0
        Me.TCCSeguro.Name = "TCCSeguro"
        Me.TCCSeguro.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TCCSeguro.Size = New System.Drawing.Size(111, 20)
        Me.TCCSeguro.TabIndex = 24
        Me.TCCSeguro.Tag = "T.CC_SEGURO"
        '
        'Label152
        '
        Me.Label152.AutoSize = True
        Me.Label152.BackColor = System.Drawing.Color.Transparent
        Me.Label152.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label152.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label152.Location = New System.Drawing.Point(16, 24)
        Me.Label152.Name = "Label152"
        Me.Label152.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label152.Size = New System.Drawing.Size(91, 13)
        Me.Label152.TabIndex = 23
        Me.Label152.Text = "Seguro de crédito"
        '
        'TabAlarmas
        '
        Me.TabAlarmas.Controls.Add(Me.TextBox2)
        Me.TabAlarmas.Controls.Add(Me.Label169)
        Me.TabAlarmas.Controls.Add(Me.TextBox34)
        Me.TabAlarmas.Controls.Add(Me.Label144)
        Me.TabAlarmas.Controls.Add(Me.TextBox33)
        Me.TabAlarmas.Controls.Add(Me.Label143)
        Me.TabAlarmas.Controls.Add(Me.TextBox32)
        Me.TabAlarmas.Controls.Add(Me.Label142)
        Me.TabAlarmas.Controls.Add(Me.TextBox31)
        Me.TabAlarmas.Controls.Add(Me.Label141)
        Me.TabAlarmas.Controls.Add(Me.TextBox30)
        Me.TabAlarmas.Controls.Add(Me.Label140)
        Me.TabAlarmas.Location = New System.Drawing.Point(4, 22)
        Me.TabAlarmas.Name = "TabAlarmas"
        Me.TabAlarmas.Size = New System.Drawing.Size(811, 317)
        Me.TabAlarmas.TabIndex = 2
        Me.TabAlarmas.Text = "Alarmas"
        Me.TabAlarmas.UseVisualStyleBackColor = True
        '
        'TextBox2
        '
        Me.TextBox2.AcceptsReturn = True
        Me.TextBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox2.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBox2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextBox2.Location = New System.Drawing.Point(118, 68)
        Me.TextBox2.MaxLength = 0
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox2.Size = New System.Drawing.Size(670, 20)
        Me.TextBox2.TabIndex = 5
        Me.TextBox2.Tag = "T.ALAR_ALBV_EXPE"
        '
        'Label169
        '
        Me.Label169.AutoSize = True
        Me.Label169.BackColor = System.Drawing.Color.Transparent
        Me.Label169.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label169.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label169.Location = New System.Drawing.Point(12, 71)
        Me.Label169.Name = "Label169"
        Me.Label169.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label169.Size = New System.Drawing.Size(97, 13)
        Me.Label169.TabIndex = 4
        Me.Label169.Text = "Al inicio expedición"
        '
        'TextBox34
        '
        Me.TextBox34.AcceptsReturn = True
        Me.TextBox34.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox34.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox34.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBox34.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextBox34.Location = New System.Drawing.Point(118, 146)
        Me.TextBox34.MaxLength = 0
        Me.TextBox34.Name = "TextBox34"
        Me.TextBox34.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox34.Size = New System.Drawing.Size(670, 20)
        Me.TextBox34.TabIndex = 11
        Me.TextBox34.Tag = "T.ALAR_FRA_EVDEBEX"
        '
        'Label144
        '
        Me.Label144.AutoSize = True
        Me.Label144.BackColor = System.Drawing.Color.Transparent
        Me.Label144.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label144.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label144.Location = New System.Drawing.Point(12, 149)
        Me.Label144.Name = "Label144"
        Me.Label144.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label144.Size = New System.Drawing.Size(103, 13)
        Me.Label144.TabIndex = 10
        Me.Label144.Text = "Paso fra. a definitiva"
        '
        'TextBox33
        '
        Me.TextBox33.AcceptsReturn = True
        Me.TextBox33.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox33.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox33.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBox33.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextBox33.Location = New System.Drawing.Point(118, 120)
        Me.TextBox33.MaxLength = 0
        Me.TextBox33.Name = "TextBox33"
        Me.TextBox33.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox33.Size = New System.Drawing.Size(670, 20)
        Me.TextBox33.TabIndex = 9
        Me.TextBox33.Tag = "T.ALAR_FRA"
        '
        'Label143
        '
        Me.Label143.AutoSize = True
        Me.Label143.BackColor = System.Drawing.Color.Transparent
        Me.Label143.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label143.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label143.Location = New System.Drawing.Point(12, 123)
        Me.Label143.Name = "Label143"
        Me.Label143.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label143.Size = New System.Drawing.Size(85, 13)
        Me.Label143.TabIndex = 8
        Me.Label143.Text = "Al grabar factura"
        '
        'TextBox32
        '
        Me.TextBox32.AcceptsReturn = True
        Me.TextBox32.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox32.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox32.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBox32.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextBox32.Location = New System.Drawing.Point(118, 94)
        Me.TextBox32.MaxLength = 0
        Me.TextBox32.Name = "TextBox32"
        Me.TextBox32.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox32.Size = New System.Drawing.Size(670, 20)
        Me.TextBox32.TabIndex = 7
        Me.TextBox32.Tag = "T.ALAR_ALBARAN"
        '
        'Label142
        '
        Me.Label142.AutoSize = True
        Me.Label142.BackColor = System.Drawing.Color.Transparent
        Me.Label142.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label142.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label142.Location = New System.Drawing.Point(12, 97)
        Me.Label142.Name = "Label142"
        Me.Label142.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label142.Size = New System.Drawing.Size(84, 13)
        Me.Label142.TabIndex = 6
        Me.Label142.Text = "Al cerrar albarán"
        '
        'TextBox31
        '
        Me.TextBox31.AcceptsReturn = True
        Me.TextBox31.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox31.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox31.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBox31.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextBox31.Location = New System.Drawing.Point(118, 42)
        Me.TextBox31.MaxLength = 0
        Me.TextBox31.Name = "TextBox31"
        Me.TextBox31.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox31.Size = New System.Drawing.Size(670, 20)
        Me.TextBox31.TabIndex = 3
        Me.TextBox31.Tag = "T.ALAR_PEDIDO_FIN"
        '
        'Label141
        '
        Me.Label141.AutoSize = True
        Me.Label141.BackColor = System.Drawing.Color.Transparent
        Me.Label141.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label141.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label141.Location = New System.Drawing.Point(12, 45)
        Me.Label141.Name = "Label141"
        Me.Label141.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label141.Size = New System.Drawing.Size(84, 13)
        Me.Label141.TabIndex = 2
        Me.Label141.Text = "Al grabar pedido"
        '
        'TextBox30
        '
        Me.TextBox30.AcceptsReturn = True
        Me.TextBox30.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox30.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox30.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBox30.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextBox30.Location = New System.Drawing.Point(118, 16)
        Me.TextBox30.MaxLength = 0
        Me.TextBox30.Name = "TextBox30"
        Me.TextBox30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox30.Size = New System.Drawing.Size(670, 20)
        Me.TextBox30.TabIndex = 1
        Me.TextBox30.Tag = "T.ALAR_PEDIDO_INI"
        '
        'Label140
        '
        Me.Label140.AutoSize = True
        Me.Label140.BackColor = System.Drawing.Color.Transparent
        Me.Label140.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label140.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label140.Location = New System.Drawing.Point(12, 19)
        Me.Label140.Name = "Label140"
        Me.Label140.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label140.Size = New System.Drawing.Size(100, 13)
        Me.Label140.TabIndex = 0
        Me.Label140.Text = "Al comenzar pedido"
        '
        'TabEdi
        '
        Me.TabEdi.Controls.Add(Me.FrEdi)
        Me.TabEdi.Location = New System.Drawing.Point(4, 22)
        Me.TabEdi.Name = "TabEdi"
        Me.TabEdi.Padding = New System.Windows.Forms.Padding(3)
        Me.TabEdi.Size = New System.Drawing.Size(811, 317)
        Me.TabEdi.TabIndex = 1
        Me.TabEdi.Text = "EDI"
        Me.TabEdi.UseVisualStyleBackColor = True
        '
        'FrEdi
        '
        Me.FrEdi.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FrEdi.BackColor = System.Drawing.Color.Transparent
        Me.FrEdi.Controls.Add(Me.GroupBox13)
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
        Me.FrEdi.Size = New System.Drawing.Size(6340, 3077)
        Me.FrEdi.TabIndex = 0
        Me.FrEdi.TabStop = False
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.ChCasacion)
        Me.GroupBox13.Controls.Add(Me.TextBox64)
        Me.GroupBox13.Controls.Add(Me.Label205)
        Me.GroupBox13.Controls.Add(Me.TextBox63)
        Me.GroupBox13.Controls.Add(Me.Label204)
        Me.GroupBox13.Controls.Add(Me.TextBox62)
        Me.GroupBox13.Controls.Add(Me.Label6)
        Me.GroupBox13.Location = New System.Drawing.Point(6, 144)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(236, 108)
        Me.GroupBox13.TabIndex = 14
        Me.GroupBox13.TabStop = False
        Me.GroupBox13.Text = "EDI"
        '
        'ChCasacion
        '
        Me.ChCasacion.AutoSize = True
        Me.ChCasacion.BackColor = System.Drawing.Color.Transparent
        Me.ChCasacion.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChCasacion.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChCasacion.Location = New System.Drawing.Point(95, 86)
        Me.ChCasacion.Name = "ChCasacion"
        Me.ChCasacion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChCasacion.Size = New System.Drawing.Size(117, 17)
        Me.ChCasacion.TabIndex = 40
        Me.ChCasacion.Tag = "T.CH_CASACION"
        Me.ChCasacion.Text = "Casación RECADV"
        Me.ChCasacion.UseVisualStyleBackColor = False
        '
        'TextBox64
        '
        Me.TextBox64.AcceptsReturn = True
        Me.TextBox64.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox64.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBox64.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextBox64.Location = New System.Drawing.Point(95, 60)
        Me.TextBox64.MaxLength = 0
        Me.TextBox64.Name = "TextBox64"
        Me.TextBox64.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox64.Size = New System.Drawing.Size(134, 20)
        Me.TextBox64.TabIndex = 17
        Me.TextBox64.Tag = "T.EDI_RutaImport"
        '
        'Label205
        '
        Me.Label205.AutoSize = True
        Me.Label205.BackColor = System.Drawing.Color.Transparent
        Me.Label205.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label205.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label205.Location = New System.Drawing.Point(7, 63)
        Me.Label205.Name = "Label205"
        Me.Label205.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label205.Size = New System.Drawing.Size(87, 13)
        Me.Label205.TabIndex = 16
        Me.Label205.Text = "Ruta importación"
        '
        'TextBox63
        '
        Me.TextBox63.AcceptsReturn = True
        Me.TextBox63.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox63.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBox63.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextBox63.Location = New System.Drawing.Point(95, 39)
        Me.TextBox63.MaxLength = 0
        Me.TextBox63.Name = "TextBox63"
        Me.TextBox63.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox63.Size = New System.Drawing.Size(134, 20)
        Me.TextBox63.TabIndex = 15
        Me.TextBox63.Tag = "T.EDI_RutaExport"
        '
        'Label204
        '
        Me.Label204.AutoSize = True
        Me.Label204.BackColor = System.Drawing.Color.Transparent
        Me.Label204.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label204.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label204.Location = New System.Drawing.Point(7, 43)
        Me.Label204.Name = "Label204"
        Me.Label204.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label204.Size = New System.Drawing.Size(88, 13)
        Me.Label204.TabIndex = 14
        Me.Label204.Text = "Ruta exportación"
        '
        'TextBox62
        '
        Me.TextBox62.AcceptsReturn = True
        Me.TextBox62.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox62.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBox62.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextBox62.Location = New System.Drawing.Point(95, 18)
        Me.TextBox62.MaxLength = 0
        Me.TextBox62.Name = "TextBox62"
        Me.TextBox62.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox62.Size = New System.Drawing.Size(134, 20)
        Me.TextBox62.TabIndex = 13
        Me.TextBox62.Tag = "T.EDI_Sistema"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label6.Location = New System.Drawing.Point(7, 21)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(65, 13)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "Sistema EDI"
        '
        'tdato_95
        '
        Me.tdato_95.AcceptsReturn = True
        Me.tdato_95.BackColor = System.Drawing.SystemColors.Window
        Me.tdato_95.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tdato_95.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tdato_95.Location = New System.Drawing.Point(156, 118)
        Me.tdato_95.MaxLength = 0
        Me.tdato_95.Name = "tdato_95"
        Me.tdato_95.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tdato_95.Size = New System.Drawing.Size(89, 20)
        Me.tdato_95.TabIndex = 11
        Me.tdato_95.Tag = "T.EDI_TerceroDesglose"
        '
        'tdato_94
        '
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
        Me.tdato_94.Tag = "T.EDI_EmisorPago_EAN"
        '
        'Frame6
        '
        Me.Frame6.BackColor = System.Drawing.Color.Transparent
        Me.Frame6.Controls.Add(Me.tdato_76)
        Me.Frame6.Controls.Add(Me.tdato_64)
        Me.Frame6.Controls.Add(Me.Label78)
        Me.Frame6.Controls.Add(Me.Label66)
        Me.Frame6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Frame6.Location = New System.Drawing.Point(251, 189)
        Me.Frame6.Name = "Frame6"
        Me.Frame6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame6.Size = New System.Drawing.Size(358, 63)
        Me.Frame6.TabIndex = 13
        Me.Frame6.TabStop = False
        Me.Frame6.Text = "EDI: Datos del receptor de la mercancía"
        '
        'tdato_76
        '
        Me.tdato_76.AcceptsReturn = True
        Me.tdato_76.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tdato_76.BackColor = System.Drawing.SystemColors.Window
        Me.tdato_76.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tdato_76.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tdato_76.Location = New System.Drawing.Point(128, 37)
        Me.tdato_76.MaxLength = 0
        Me.tdato_76.Name = "tdato_76"
        Me.tdato_76.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tdato_76.Size = New System.Drawing.Size(224, 20)
        Me.tdato_76.TabIndex = 3
        Me.tdato_76.Tag = "T.EDI_RecMerc_Nif"
        '
        'tdato_64
        '
        Me.tdato_64.AcceptsReturn = True
        Me.tdato_64.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tdato_64.BackColor = System.Drawing.SystemColors.Window
        Me.tdato_64.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tdato_64.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tdato_64.Location = New System.Drawing.Point(128, 16)
        Me.tdato_64.MaxLength = 0
        Me.tdato_64.Name = "tdato_64"
        Me.tdato_64.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tdato_64.Size = New System.Drawing.Size(224, 20)
        Me.tdato_64.TabIndex = 1
        Me.tdato_64.Tag = "T.EDI_EanReceptorMercancia"
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.BackColor = System.Drawing.Color.Transparent
        Me.Label78.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label78.ForeColor = System.Drawing.SystemColors.Highlight
    End Sub
End Class
End Namespace
