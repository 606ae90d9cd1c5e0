Namespace StrTrazabilidad
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FDevolucion
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FDevolucion))
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.Frame4 = New System.Windows.Forms.GroupBox()
        Me.TSerie = New System.Windows.Forms.TextBox()
        Me.BGenerarAbonos = New System.Windows.Forms.Button()
        Me.Frame3 = New System.Windows.Forms.GroupBox()
        Me.TCliente = New System.Windows.Forms.TextBox()
        Me.OCliente_0 = New System.Windows.Forms.RadioButton()
        Me.OCliente_1 = New System.Windows.Forms.RadioButton()
        Me.FrUbicacion = New System.Windows.Forms.GroupBox()
        Me.TUbica = New System.Windows.Forms.TextBox()
        Me.OUbica_1 = New System.Windows.Forms.RadioButton()
        Me.OUbica_0 = New System.Windows.Forms.RadioButton()
        Me.ImF_6 = New System.Windows.Forms.PictureBox()
        Me.FrResumen = New System.Windows.Forms.GroupBox()
        Me.LVR = New System.Windows.Forms.ListView()
        Me.LV = New System.Windows.Forms.ListView()
        Me.BCerrar = New System.Windows.Forms.Button()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.TId = New System.Windows.Forms.TextBox()
        Me.ImF_1 = New System.Windows.Forms.PictureBox()
        Me.l_l_0 = New System.Windows.Forms.Label()
        Me.Linfo = New System.Windows.Forms.Label()
        Me.BIds = New System.Windows.Forms.Button()
        Me.Frame2.SuspendLayout()
        Me.Frame4.SuspendLayout()
        Me.Frame3.SuspendLayout()
        Me.FrUbicacion.SuspendLayout()
        CType(Me.ImF_6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrResumen.SuspendLayout()
        Me.Frame1.SuspendLayout()
        CType(Me.ImF_1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Frame2
        '
        Me.Frame2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.Frame4)
        Me.Frame2.Controls.Add(Me.BGenerarAbonos)
        Me.Frame2.Controls.Add(Me.Frame3)
        Me.Frame2.Controls.Add(Me.FrUbicacion)
        Me.Frame2.Controls.Add(Me.ImF_6)
        Me.Frame2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Frame2.Location = New System.Drawing.Point(9, 373)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(693, 92)
        Me.Frame2.TabIndex = 10
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "GENERACION DE ABONOS"
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.SystemColors.Control
        Me.Frame4.Controls.Add(Me.TSerie)
        Me.Frame4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame4.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Frame4.Location = New System.Drawing.Point(408, 16)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame4.Size = New System.Drawing.Size(65, 65)
        Me.Frame4.TabIndex = 18
        Me.Frame4.TabStop = False
        Me.Frame4.Text = "Serie"
        '
        'TSerie
        '
        Me.TSerie.AcceptsReturn = True
        Me.TSerie.BackColor = System.Drawing.SystemColors.Window
        Me.TSerie.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TSerie.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TSerie.Location = New System.Drawing.Point(8, 36)
        Me.TSerie.MaxLength = 0
        Me.TSerie.Name = "TSerie"
        Me.TSerie.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TSerie.Size = New System.Drawing.Size(53, 20)
        Me.TSerie.TabIndex = 19
        '
        'BGenerarAbonos
        '
        Me.BGenerarAbonos.BackColor = System.Drawing.SystemColors.Control
        Me.BGenerarAbonos.Cursor = System.Windows.Forms.Cursors.Default
        Me.BGenerarAbonos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BGenerarAbonos.Location = New System.Drawing.Point(512, 20)
        Me.BGenerarAbonos.Name = "BGenerarAbonos"
        Me.BGenerarAbonos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BGenerarAbonos.Size = New System.Drawing.Size(169, 57)
        Me.BGenerarAbonos.TabIndex = 15
        Me.BGenerarAbonos.Text = "GENERAR ABONOS"
        Me.BGenerarAbonos.UseVisualStyleBackColor = False
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.TCliente)
        Me.Frame3.Controls.Add(Me.OCliente_0)
        Me.Frame3.Controls.Add(Me.OCliente_1)
        Me.Frame3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame3.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Frame3.Location = New System.Drawing.Point(224, 16)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame3.Size = New System.Drawing.Size(177, 65)
        Me.Frame3.TabIndex = 11
        Me.Frame3.TabStop = False
        Me.Frame3.Text = "Clientes:"
        '
        'TCliente
        '
        Me.TCliente.AcceptsReturn = True
        Me.TCliente.BackColor = System.Drawing.SystemColors.Window
        Me.TCliente.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TCliente.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TCliente.Location = New System.Drawing.Point(70, 36)
        Me.TCliente.MaxLength = 0
        Me.TCliente.Name = "TCliente"
        Me.TCliente.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TCliente.Size = New System.Drawing.Size(101, 20)
        Me.TCliente.TabIndex = 12
        '
        'OCliente_0
        '
        Me.OCliente_0.AutoSize = True
        Me.OCliente_0.BackColor = System.Drawing.SystemColors.Control
        Me.OCliente_0.Checked = True
        Me.OCliente_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.OCliente_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OCliente_0.Location = New System.Drawing.Point(8, 17)
        Me.OCliente_0.Name = "OCliente_0"
        Me.OCliente_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OCliente_0.Size = New System.Drawing.Size(132, 17)
        Me.OCliente_0.TabIndex = 14
        Me.OCliente_0.TabStop = True
        Me.OCliente_0.Text = "Todos los escaneados"
        Me.OCliente_0.UseVisualStyleBackColor = False
        '
        'OCliente_1
        '
        Me.OCliente_1.AutoSize = True
        Me.OCliente_1.BackColor = System.Drawing.SystemColors.Control
        Me.OCliente_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.OCliente_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OCliente_1.Location = New System.Drawing.Point(8, 36)
        Me.OCliente_1.Name = "OCliente_1"
        Me.OCliente_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OCliente_1.Size = New System.Drawing.Size(57, 17)
        Me.OCliente_1.TabIndex = 13
        Me.OCliente_1.TabStop = True
        Me.OCliente_1.Text = "Cliente"
        Me.OCliente_1.UseVisualStyleBackColor = False
        '
        'FrUbicacion
        '
        Me.FrUbicacion.BackColor = System.Drawing.SystemColors.Control
        Me.FrUbicacion.Controls.Add(Me.TUbica)
        Me.FrUbicacion.Controls.Add(Me.OUbica_1)
        Me.FrUbicacion.Controls.Add(Me.OUbica_0)
        Me.FrUbicacion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FrUbicacion.ForeColor = System.Drawing.SystemColors.Highlight
        Me.FrUbicacion.Location = New System.Drawing.Point(8, 16)
        Me.FrUbicacion.Name = "FrUbicacion"
        Me.FrUbicacion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrUbicacion.Size = New System.Drawing.Size(213, 65)
        Me.FrUbicacion.TabIndex = 7
        Me.FrUbicacion.TabStop = False
        Me.FrUbicacion.Text = "Ubicacion de la mercancía"
        '
        'TUbica
        '
        Me.TUbica.AcceptsReturn = True
        Me.TUbica.BackColor = System.Drawing.SystemColors.Window
        Me.TUbica.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TUbica.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TUbica.Location = New System.Drawing.Point(110, 36)
        Me.TUbica.MaxLength = 0
        Me.TUbica.Name = "TUbica"
        Me.TUbica.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TUbica.Size = New System.Drawing.Size(97, 20)
        Me.TUbica.TabIndex = 10
        '
        'OUbica_1
        '
        Me.OUbica_1.AutoSize = True
        Me.OUbica_1.BackColor = System.Drawing.SystemColors.Control
        Me.OUbica_1.Checked = True
        Me.OUbica_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.OUbica_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OUbica_1.Location = New System.Drawing.Point(8, 36)
        Me.OUbica_1.Name = "OUbica_1"
        Me.OUbica_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OUbica_1.Size = New System.Drawing.Size(100, 17)
        Me.OUbica_1.TabIndex = 9
        Me.OUbica_1.TabStop = True
        Me.OUbica_1.Text = "Ubicación dada"
        Me.OUbica_1.UseVisualStyleBackColor = False
        '
        'OUbica_0
        '
        Me.OUbica_0.AutoSize = True
        Me.OUbica_0.BackColor = System.Drawing.SystemColors.Control
        Me.OUbica_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.OUbica_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OUbica_0.Location = New System.Drawing.Point(8, 17)
        Me.OUbica_0.Name = "OUbica_0"
        Me.OUbica_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OUbica_0.Size = New System.Drawing.Size(169, 17)
        Me.OUbica_0.TabIndex = 8
        Me.OUbica_0.TabStop = True
        Me.OUbica_0.Text = "Ubicación = Código del cliente"
        Me.OUbica_0.UseVisualStyleBackColor = False
        '
        'ImF_6
        '
        Me.ImF_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImF_6.Image = My.Resources.Imagenes.GraficoF6
        Me.ImF_6.Location = New System.Drawing.Point(480, 36)
        Me.ImF_6.Name = "ImF_6"
        Me.ImF_6.Size = New System.Drawing.Size(24, 24)
        Me.ImF_6.TabIndex = 19
        Me.ImF_6.TabStop = False
        '
        'FrResumen
        '
        Me.FrResumen.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FrResumen.BackColor = System.Drawing.SystemColors.Control
        Me.FrResumen.Controls.Add(Me.LVR)
        Me.FrResumen.Controls.Add(Me.LV)
        Me.FrResumen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FrResumen.ForeColor = System.Drawing.SystemColors.Highlight
        Me.FrResumen.Location = New System.Drawing.Point(9, 79)
        Me.FrResumen.Name = "FrResumen"
        Me.FrResumen.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrResumen.Size = New System.Drawing.Size(693, 288)
        Me.FrResumen.TabIndex = 9
        Me.FrResumen.TabStop = False
        Me.FrResumen.Text = "RESUMEN DE MERCANCIA ESCANEADA"
        '
        'LVR
        '
        Me.LVR.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LVR.BackColor = System.Drawing.SystemColors.Window
        Me.LVR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LVR.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LVR.FullRowSelect = True
        Me.LVR.GridLines = True
        Me.LVR.HideSelection = False
        Me.LVR.Location = New System.Drawing.Point(4, 136)
        Me.LVR.Name = "LVR"
        Me.LVR.Size = New System.Drawing.Size(681, 145)
        Me.LVR.TabIndex = 16
        Me.LVR.UseCompatibleStateImageBehavior = False
        Me.LVR.View = System.Windows.Forms.View.Details
        '
        'LV
        '
        Me.LV.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LV.BackColor = System.Drawing.SystemColors.Window
        Me.LV.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LV.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LV.FullRowSelect = True
        Me.LV.GridLines = True
        Me.LV.HideSelection = False
        Me.LV.Location = New System.Drawing.Point(4, 16)
        Me.LV.Name = "LV"
        Me.LV.Size = New System.Drawing.Size(681, 114)
        Me.LV.TabIndex = 5
        Me.LV.UseCompatibleStateImageBehavior = False
        Me.LV.View = System.Windows.Forms.View.Details
        '
        'BCerrar
        '
        Me.BCerrar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BCerrar.BackColor = System.Drawing.SystemColors.Control
        Me.BCerrar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCerrar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCerrar.Image = CType(resources.GetObject("BCerrar.Image"), System.Drawing.Image)
        Me.BCerrar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BCerrar.Location = New System.Drawing.Point(581, 12)
        Me.BCerrar.Name = "BCerrar"
        Me.BCerrar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCerrar.Size = New System.Drawing.Size(121, 42)
        Me.BCerrar.TabIndex = 8
        Me.BCerrar.Text = "F11 - CERRAR"
        Me.BCerrar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BCerrar.UseVisualStyleBackColor = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.BIds)
        Me.Frame1.Controls.Add(Me.TId)
        Me.Frame1.Controls.Add(Me.ImF_1)
        Me.Frame1.Controls.Add(Me.l_l_0)
        Me.Frame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Frame1.Location = New System.Drawing.Point(9, 5)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(397, 68)
        Me.Frame1.TabIndex = 7
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "ESCANEAR ID DE LA MERCANCIA DEVUELTA"
        '
        'TId
        '
        Me.TId.AcceptsReturn = True
        Me.TId.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TId.BackColor = System.Drawing.SystemColors.Window
        Me.TId.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TId.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TId.Location = New System.Drawing.Point(72, 24)
        Me.TId.MaxLength = 0
        Me.TId.Name = "TId"
        Me.TId.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TId.Size = New System.Drawing.Size(276, 20)
        Me.TId.TabIndex = 0
        '
        'ImF_1
        '
        Me.ImF_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImF_1.Image = My.Resources.Imagenes.GraficoF1
        Me.ImF_1.Location = New System.Drawing.Point(10, 20)
        Me.ImF_1.Name = "ImF_1"
        Me.ImF_1.Size = New System.Drawing.Size(24, 24)
        Me.ImF_1.TabIndex = 1
        Me.ImF_1.TabStop = False
        '
        'l_l_0
        '
        Me.l_l_0.BackColor = System.Drawing.SystemColors.Control
        Me.l_l_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_l_0.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.l_l_0.Location = New System.Drawing.Point(40, 28)
        Me.l_l_0.Name = "l_l_0"
        Me.l_l_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_l_0.Size = New System.Drawing.Size(29, 21)
        Me.l_l_0.TabIndex = 3
        Me.l_l_0.Text = "ID"
        '
        'Linfo
        '
        Me.Linfo.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Linfo.Cursor = System.Windows.Forms.Cursors.Default
        Me.Linfo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Linfo.Location = New System.Drawing.Point(422, 12)
        Me.Linfo.Name = "Linfo"
        Me.Linfo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Linfo.Size = New System.Drawing.Size(149, 45)
        Me.Linfo.TabIndex = 18
        '
        'BIds
        '
        Me.BIds.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BIds.BackColor = System.Drawing.SystemColors.Control
        Me.BIds.Cursor = System.Windows.Forms.Cursors.Default
        Me.BIds.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BIds.Image = My.Resources.Imagenes.BarCodeHS
        Me.BIds.Location = New System.Drawing.Point(352, 19)
        Me.BIds.Name = "BIds"
        Me.BIds.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BIds.Size = New System.Drawing.Size(39, 33)
        Me.BIds.TabIndex = 9
        Me.BIds.TabStop = False
        Me.BIds.UseVisualStyleBackColor = False
        '
        'FDevolucion
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(710, 474)
        Me.Controls.Add(Me.Linfo)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.FrResumen)
        Me.Controls.Add(Me.BCerrar)
        Me.Controls.Add(Me.Frame1)
        Me.KeyPreview = True
        Me.Name = "FDevolucion"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "RECEPCIONAR DEVOLUCIONES MEDIANTE LECTOR"
        Me.Frame2.ResumeLayout(False)
        Me.Frame4.ResumeLayout(False)
        Me.Frame4.PerformLayout()
        Me.Frame3.ResumeLayout(False)
        Me.Frame3.PerformLayout()
        Me.FrUbicacion.ResumeLayout(False)
        Me.FrUbicacion.PerformLayout()
        CType(Me.ImF_6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrResumen.ResumeLayout(False)
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        CType(Me.ImF_1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents Frame4 As System.Windows.Forms.GroupBox
    Public WithEvents TSerie As System.Windows.Forms.TextBox
    Public WithEvents BGenerarAbonos As System.Windows.Forms.Button
    Public WithEvents Frame3 As System.Windows.Forms.GroupBox
    Public WithEvents TCliente As System.Windows.Forms.TextBox
    Public WithEvents OCliente_0 As System.Windows.Forms.RadioButton
    Public WithEvents OCliente_1 As System.Windows.Forms.RadioButton
    Public WithEvents FrUbicacion As System.Windows.Forms.GroupBox
    Public WithEvents TUbica As System.Windows.Forms.TextBox
    Public WithEvents OUbica_1 As System.Windows.Forms.RadioButton
    Public WithEvents OUbica_0 As System.Windows.Forms.RadioButton
    Public WithEvents ImF_6 As System.Windows.Forms.PictureBox
    Public WithEvents FrResumen As System.Windows.Forms.GroupBox
    Public WithEvents LVR As System.Windows.Forms.ListView
    Public WithEvents LV As System.Windows.Forms.ListView
    Public WithEvents BCerrar As System.Windows.Forms.Button
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents TId As System.Windows.Forms.TextBox
    Public WithEvents ImF_1 As System.Windows.Forms.PictureBox
    Public WithEvents l_l_0 As System.Windows.Forms.Label
    Public WithEvents Linfo As System.Windows.Forms.Label
    Public WithEvents BIds As System.Windows.Forms.Button
End Class
End Namespace
