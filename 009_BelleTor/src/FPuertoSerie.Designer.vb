<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FPuertoSerie
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FPuertoSerie))
        Me.GrPuerto = New System.Windows.Forms.GroupBox()
        Me.CoMsTimeOut = New System.Windows.Forms.ComboBox()
        Me.LModem = New System.Windows.Forms.Label()
        Me.LTimeOut = New System.Windows.Forms.Label()
        Me.BTipo = New System.Windows.Forms.Button()
        Me.CoConfig = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CoPuertoSerie = New System.Windows.Forms.ComboBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.LAscii = New System.Windows.Forms.Label()
        Me.TPosicion = New System.Windows.Forms.TextBox()
        Me.LPosicion = New System.Windows.Forms.Label()
        Me.BCodigoAscii = New System.Windows.Forms.Button()
        Me.ChEsperarRespuesta = New System.Windows.Forms.CheckBox()
        Me.TRespuesta = New System.Windows.Forms.TextBox()
        Me.BEnviar = New System.Windows.Forms.Button()
        Me.TDatos = New System.Windows.Forms.TextBox()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.TSB_Cerrar = New System.Windows.Forms.ToolStripButton()
        Me.LInfo = New System.Windows.Forms.Label()
        Me.ChReemplazar = New System.Windows.Forms.CheckBox()
        Me.ChRs232 = New System.Windows.Forms.CheckBox()
        Me.GrPuerto.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GrPuerto
        '
        Me.GrPuerto.Controls.Add(Me.CoMsTimeOut)
        Me.GrPuerto.Controls.Add(Me.LModem)
        Me.GrPuerto.Controls.Add(Me.LTimeOut)
        Me.GrPuerto.Controls.Add(Me.BTipo)
        Me.GrPuerto.Controls.Add(Me.CoConfig)
        Me.GrPuerto.Controls.Add(Me.Label2)
        Me.GrPuerto.Controls.Add(Me.Label1)
        Me.GrPuerto.Controls.Add(Me.CoPuertoSerie)
        Me.GrPuerto.Location = New System.Drawing.Point(12, 41)
        Me.GrPuerto.Name = "GrPuerto"
        Me.GrPuerto.Size = New System.Drawing.Size(243, 138)
        Me.GrPuerto.TabIndex = 1
        Me.GrPuerto.TabStop = False
        Me.GrPuerto.Text = "PUERTO"
        '
        'CoMsTimeOut
        '
        Me.CoMsTimeOut.FormattingEnabled = True
        Me.CoMsTimeOut.Location = New System.Drawing.Point(84, 78)
        Me.CoMsTimeOut.Name = "CoMsTimeOut"
        Me.CoMsTimeOut.Size = New System.Drawing.Size(153, 21)
        Me.CoMsTimeOut.TabIndex = 11
        Me.CoMsTimeOut.Text = "10000"
        '
        'LModem
        '
        Me.LModem.AutoSize = True
        Me.LModem.Location = New System.Drawing.Point(135, 110)
        Me.LModem.Name = "LModem"
        Me.LModem.Size = New System.Drawing.Size(13, 13)
        Me.LModem.TabIndex = 6
        Me.LModem.Text = ".."
        '
        'LTimeOut
        '
        Me.LTimeOut.AutoSize = True
        Me.LTimeOut.Location = New System.Drawing.Point(6, 81)
        Me.LTimeOut.Name = "LTimeOut"
        Me.LTimeOut.Size = New System.Drawing.Size(60, 13)
        Me.LTimeOut.TabIndex = 10
        Me.LTimeOut.Text = "ms time out"
        '
        'BTipo
        '
        Me.BTipo.Location = New System.Drawing.Point(84, 105)
        Me.BTipo.Name = "BTipo"
        Me.BTipo.Size = New System.Drawing.Size(45, 22)
        Me.BTipo.TabIndex = 5
        Me.BTipo.Text = "Tipo"
        Me.BTipo.UseVisualStyleBackColor = True
        '
        'CoConfig
        '
        Me.CoConfig.FormattingEnabled = True
        Me.CoConfig.Location = New System.Drawing.Point(84, 51)
        Me.CoConfig.Name = "CoConfig"
        Me.CoConfig.Size = New System.Drawing.Size(153, 21)
        Me.CoConfig.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 54)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Configuración"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 27)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(63, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Puerto serie"
        '
        'CoPuertoSerie
        '
        Me.CoPuertoSerie.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoPuertoSerie.FormattingEnabled = True
        Me.CoPuertoSerie.Location = New System.Drawing.Point(84, 24)
        Me.CoPuertoSerie.Name = "CoPuertoSerie"
        Me.CoPuertoSerie.Size = New System.Drawing.Size(153, 21)
        Me.CoPuertoSerie.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.LAscii)
        Me.GroupBox1.Controls.Add(Me.TPosicion)
        Me.GroupBox1.Controls.Add(Me.LPosicion)
        Me.GroupBox1.Controls.Add(Me.BCodigoAscii)
        Me.GroupBox1.Controls.Add(Me.ChEsperarRespuesta)
        Me.GroupBox1.Controls.Add(Me.TRespuesta)
        Me.GroupBox1.Controls.Add(Me.BEnviar)
        Me.GroupBox1.Controls.Add(Me.TDatos)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 185)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(482, 331)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "ENVIO / RECEPCION DE DATOS"
        '
        'LAscii
        '
        Me.LAscii.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LAscii.AutoSize = True
        Me.LAscii.Location = New System.Drawing.Point(236, 307)
        Me.LAscii.Name = "LAscii"
        Me.LAscii.Size = New System.Drawing.Size(13, 13)
        Me.LAscii.TabIndex = 10
        Me.LAscii.Text = ".."
        '
        'TPosicion
        '
        Me.TPosicion.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TPosicion.Location = New System.Drawing.Point(68, 304)
        Me.TPosicion.Name = "TPosicion"
        Me.TPosicion.Size = New System.Drawing.Size(36, 20)
        Me.TPosicion.TabIndex = 9
        '
        'LPosicion
        '
        Me.LPosicion.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LPosicion.AutoSize = True
        Me.LPosicion.Location = New System.Drawing.Point(15, 307)
        Me.LPosicion.Name = "LPosicion"
        Me.LPosicion.Size = New System.Drawing.Size(47, 13)
        Me.LPosicion.TabIndex = 8
        Me.LPosicion.Text = "Posición"
        '
        'BCodigoAscii
        '
        Me.BCodigoAscii.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BCodigoAscii.Location = New System.Drawing.Point(110, 302)
        Me.BCodigoAscii.Name = "BCodigoAscii"
        Me.BCodigoAscii.Size = New System.Drawing.Size(114, 23)
        Me.BCodigoAscii.TabIndex = 7
        Me.BCodigoAscii.Text = "¿Código Ascii? ->"
        Me.BCodigoAscii.UseVisualStyleBackColor = True
        '
        'ChEsperarRespuesta
        '
        Me.ChEsperarRespuesta.AutoSize = True
        Me.ChEsperarRespuesta.Checked = True
        Me.ChEsperarRespuesta.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChEsperarRespuesta.Location = New System.Drawing.Point(179, 146)
        Me.ChEsperarRespuesta.Name = "ChEsperarRespuesta"
        Me.ChEsperarRespuesta.Size = New System.Drawing.Size(111, 17)
        Me.ChEsperarRespuesta.TabIndex = 6
        Me.ChEsperarRespuesta.Text = "Esperar respuesta"
        Me.ChEsperarRespuesta.UseVisualStyleBackColor = True
        '
        'TRespuesta
        '
        Me.TRespuesta.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TRespuesta.Location = New System.Drawing.Point(9, 171)
        Me.TRespuesta.Multiline = True
        Me.TRespuesta.Name = "TRespuesta"
        Me.TRespuesta.Size = New System.Drawing.Size(467, 129)
        Me.TRespuesta.TabIndex = 5
        '
        'BEnviar
        '
        Me.BEnviar.Location = New System.Drawing.Point(9, 142)
        Me.BEnviar.Name = "BEnviar"
        Me.BEnviar.Size = New System.Drawing.Size(114, 23)
        Me.BEnviar.TabIndex = 4
        Me.BEnviar.Text = "Enviar"
        Me.BEnviar.UseVisualStyleBackColor = True
        '
        'TDatos
        '
        Me.TDatos.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TDatos.Location = New System.Drawing.Point(9, 19)
        Me.TDatos.Multiline = True
        Me.TDatos.Name = "TDatos"
        Me.TDatos.Size = New System.Drawing.Size(467, 117)
        Me.TDatos.TabIndex = 3
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_Cerrar})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(506, 25)
        Me.ToolStrip1.TabIndex = 3
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'TSB_Cerrar
        '
        Me.TSB_Cerrar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSB_Cerrar.Image = CType(resources.GetObject("TSB_Cerrar.Image"), System.Drawing.Image)
        Me.TSB_Cerrar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Cerrar.Name = "TSB_Cerrar"
        Me.TSB_Cerrar.Size = New System.Drawing.Size(43, 22)
        Me.TSB_Cerrar.Text = "Cerrar"
        '
        'LInfo
        '
        Me.LInfo.AutoSize = True
        Me.LInfo.Location = New System.Drawing.Point(270, 131)
        Me.LInfo.Name = "LInfo"
        Me.LInfo.Size = New System.Drawing.Size(31, 13)
        Me.LInfo.TabIndex = 5
        Me.LInfo.Text = "LInfo"
        '
        'ChReemplazar
        '
        Me.ChReemplazar.AutoSize = True
        Me.ChReemplazar.Checked = True
        Me.ChReemplazar.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChReemplazar.Location = New System.Drawing.Point(273, 87)
        Me.ChReemplazar.Name = "ChReemplazar"
        Me.ChReemplazar.Size = New System.Drawing.Size(190, 17)
        Me.ChReemplazar.TabIndex = 9
        Me.ChReemplazar.Text = "Reemplazar caracteres @< > y < >"
        Me.ChReemplazar.UseVisualStyleBackColor = True
        '
        'ChRs232
        '
        Me.ChRs232.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChRs232.AutoSize = True
        Me.ChRs232.Location = New System.Drawing.Point(273, 64)
        Me.ChRs232.Name = "ChRs232"
        Me.ChRs232.Size = New System.Drawing.Size(100, 17)
        Me.ChRs232.TabIndex = 8
        Me.ChRs232.Text = "Funcion RS232"
        Me.ChRs232.UseVisualStyleBackColor = True
        '
        'FPuertoSerie
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(506, 528)
        Me.Controls.Add(Me.ChReemplazar)
        Me.Controls.Add(Me.ChRs232)
        Me.Controls.Add(Me.LInfo)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GrPuerto)
        Me.Name = "FPuertoSerie"
        Me.Text = "Comunicación por puerto serie"
        Me.GrPuerto.ResumeLayout(False)
        Me.GrPuerto.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents GrPuerto As System.Windows.Forms.GroupBox
    Friend WithEvents LModem As System.Windows.Forms.Label
    Friend WithEvents BTipo As System.Windows.Forms.Button
    Friend WithEvents CoConfig As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CoPuertoSerie As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents LAscii As System.Windows.Forms.Label
    Friend WithEvents TPosicion As System.Windows.Forms.TextBox
    Friend WithEvents LPosicion As System.Windows.Forms.Label
    Friend WithEvents BCodigoAscii As System.Windows.Forms.Button
    Friend WithEvents ChEsperarRespuesta As System.Windows.Forms.CheckBox
    Friend WithEvents TRespuesta As System.Windows.Forms.TextBox
    Friend WithEvents BEnviar As System.Windows.Forms.Button
    Friend WithEvents TDatos As System.Windows.Forms.TextBox
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents TSB_Cerrar As System.Windows.Forms.ToolStripButton
    Friend WithEvents LInfo As System.Windows.Forms.Label
    Friend WithEvents ChReemplazar As System.Windows.Forms.CheckBox
    Friend WithEvents ChRs232 As System.Windows.Forms.CheckBox
    Friend WithEvents CoMsTimeOut As System.Windows.Forms.ComboBox
    Friend WithEvents LTimeOut As System.Windows.Forms.Label
End Class
