Namespace StrTrazabilidad
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FTpvCajaMov
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.LV = New System.Windows.Forms.ListView
        Me.LV_ColumnHeader_1 = New System.Windows.Forms.ColumnHeader
        Me.LV_ColumnHeader_2 = New System.Windows.Forms.ColumnHeader
        Me.LV_ColumnHeader_3 = New System.Windows.Forms.ColumnHeader
        Me.BRegularizacion = New System.Windows.Forms.Button
        Me.BRegistro = New System.Windows.Forms.Button
        Me.BConsulta = New System.Windows.Forms.Button
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip
        Me.MeMantenimiento = New System.Windows.Forms.ToolStripMenuItem
        Me.MeCajas = New System.Windows.Forms.ToolStripMenuItem
        Me.MeCerrar = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.MainMenu1.SuspendLayout()
        Me.SuspendLayout()
        '
        'LV
        '
        Me.LV.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LV.BackColor = System.Drawing.SystemColors.Window
        Me.LV.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.LV_ColumnHeader_1, Me.LV_ColumnHeader_2, Me.LV_ColumnHeader_3})
        Me.LV.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LV.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LV.FullRowSelect = True
        Me.LV.GridLines = True
        Me.LV.HideSelection = False
        Me.LV.Location = New System.Drawing.Point(16, 91)
        Me.LV.Margin = New System.Windows.Forms.Padding(4)
        Me.LV.Name = "LV"
        Me.LV.Size = New System.Drawing.Size(703, 255)
        Me.LV.TabIndex = 7
        Me.LV.UseCompatibleStateImageBehavior = False
        Me.LV.View = System.Windows.Forms.View.Details
        '
        'LV_ColumnHeader_1
        '
        Me.LV_ColumnHeader_1.Text = "Caja"
        Me.LV_ColumnHeader_1.Width = 114
        '
        'LV_ColumnHeader_2
        '
        Me.LV_ColumnHeader_2.Text = "Descripción"
        Me.LV_ColumnHeader_2.Width = 301
        '
        'LV_ColumnHeader_3
        '
        Me.LV_ColumnHeader_3.Text = "Saldo"
        Me.LV_ColumnHeader_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.LV_ColumnHeader_3.Width = 223
        '
        'BRegularizacion
        '
        Me.BRegularizacion.BackColor = System.Drawing.SystemColors.Control
        Me.BRegularizacion.Cursor = System.Windows.Forms.Cursors.Default
        Me.BRegularizacion.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BRegularizacion.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BRegularizacion.Location = New System.Drawing.Point(240, 43)
        Me.BRegularizacion.Margin = New System.Windows.Forms.Padding(4)
        Me.BRegularizacion.Name = "BRegularizacion"
        Me.BRegularizacion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BRegularizacion.Size = New System.Drawing.Size(215, 41)
        Me.BRegularizacion.TabIndex = 6
        Me.BRegularizacion.Text = "REGULARIZAR CAJA"
        Me.BRegularizacion.UseVisualStyleBackColor = False
        '
        'BRegistro
        '
        Me.BRegistro.BackColor = System.Drawing.SystemColors.Control
        Me.BRegistro.Cursor = System.Windows.Forms.Cursors.Default
        Me.BRegistro.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BRegistro.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BRegistro.Location = New System.Drawing.Point(16, 43)
        Me.BRegistro.Margin = New System.Windows.Forms.Padding(4)
        Me.BRegistro.Name = "BRegistro"
        Me.BRegistro.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BRegistro.Size = New System.Drawing.Size(220, 41)
        Me.BRegistro.TabIndex = 5
        Me.BRegistro.Text = "ENTRADA / SALIDA en caja"
        Me.BRegistro.UseVisualStyleBackColor = False
        '
        'BConsulta
        '
        Me.BConsulta.BackColor = System.Drawing.SystemColors.Control
        Me.BConsulta.Cursor = System.Windows.Forms.Cursors.Default
        Me.BConsulta.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BConsulta.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BConsulta.Location = New System.Drawing.Point(459, 43)
        Me.BConsulta.Margin = New System.Windows.Forms.Padding(4)
        Me.BConsulta.Name = "BConsulta"
        Me.BConsulta.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BConsulta.Size = New System.Drawing.Size(204, 41)
        Me.BConsulta.TabIndex = 4
        Me.BConsulta.Text = "Consulta MOVIMIENTOS"
        Me.BConsulta.UseVisualStyleBackColor = False
        '
        'MainMenu1
        '
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MeMantenimiento, Me.MeCerrar})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Padding = New System.Windows.Forms.Padding(8, 2, 0, 2)
        Me.MainMenu1.Size = New System.Drawing.Size(736, 24)
        Me.MainMenu1.TabIndex = 8
        '
        'MeMantenimiento
        '
        Me.MeMantenimiento.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MeCajas})
        Me.MeMantenimiento.Name = "MeMantenimiento"
        Me.MeMantenimiento.Size = New System.Drawing.Size(89, 20)
        Me.MeMantenimiento.Text = "&Mantenimiento"
        '
        'MeCajas
        '
        Me.MeCajas.Name = "MeCajas"
        Me.MeCajas.Size = New System.Drawing.Size(174, 22)
        Me.MeCajas.Text = "Definición de cajas"
        '
        'MeCerrar
        '
        Me.MeCerrar.Name = "MeCerrar"
        Me.MeCerrar.Size = New System.Drawing.Size(50, 20)
        Me.MeCerrar.Text = "&Cerrar"
        '
        'FTpvCajaMov
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(736, 362)
        Me.Controls.Add(Me.MainMenu1)
        Me.Controls.Add(Me.LV)
        Me.Controls.Add(Me.BRegularizacion)
        Me.Controls.Add(Me.BRegistro)
        Me.Controls.Add(Me.BConsulta)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "FTpvCajaMov"
        Me.Text = "Movimientos de caja"
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents LV As System.Windows.Forms.ListView
    Public WithEvents LV_ColumnHeader_1 As System.Windows.Forms.ColumnHeader
    Public WithEvents LV_ColumnHeader_2 As System.Windows.Forms.ColumnHeader
    Public WithEvents LV_ColumnHeader_3 As System.Windows.Forms.ColumnHeader
    Public WithEvents BRegularizacion As System.Windows.Forms.Button
    Public WithEvents BRegistro As System.Windows.Forms.Button
    Public WithEvents BConsulta As System.Windows.Forms.Button
    Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
    Public WithEvents MeMantenimiento As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MeCajas As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MeCerrar As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
End Namespace
