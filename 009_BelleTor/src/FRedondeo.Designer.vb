<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FRedondeo
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CoTabla = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CoCampo = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.NDecimales = New System.Windows.Forms.NumericUpDown()
        Me.BAplicar = New System.Windows.Forms.Button()
        Me.BCerrar = New System.Windows.Forms.Button()
        Me.LInfo = New System.Windows.Forms.Label()
        CType(Me.NDecimales, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(34, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Tabla"
        '
        'CoTabla
        '
        Me.CoTabla.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoTabla.FormattingEnabled = True
        Me.CoTabla.Location = New System.Drawing.Point(90, 12)
        Me.CoTabla.Name = "CoTabla"
        Me.CoTabla.Size = New System.Drawing.Size(250, 21)
        Me.CoTabla.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 42)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(40, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Campo"
        '
        'CoCampo
        '
        Me.CoCampo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoCampo.FormattingEnabled = True
        Me.CoCampo.Location = New System.Drawing.Point(90, 39)
        Me.CoCampo.Name = "CoCampo"
        Me.CoCampo.Size = New System.Drawing.Size(250, 21)
        Me.CoCampo.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 68)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(55, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Decimales"
        '
        'NDecimales
        '
        Me.NDecimales.Location = New System.Drawing.Point(90, 66)
        Me.NDecimales.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NDecimales.Name = "NDecimales"
        Me.NDecimales.Size = New System.Drawing.Size(60, 20)
        Me.NDecimales.TabIndex = 5
        Me.NDecimales.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'BAplicar
        '
        Me.BAplicar.Location = New System.Drawing.Point(184, 124)
        Me.BAplicar.Name = "BAplicar"
        Me.BAplicar.Size = New System.Drawing.Size(75, 25)
        Me.BAplicar.TabIndex = 6
        Me.BAplicar.Text = "Aplicar"
        Me.BAplicar.UseVisualStyleBackColor = True
        '
        'BCerrar
        '
        Me.BCerrar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BCerrar.Location = New System.Drawing.Point(265, 124)
        Me.BCerrar.Name = "BCerrar"
        Me.BCerrar.Size = New System.Drawing.Size(75, 25)
        Me.BCerrar.TabIndex = 7
        Me.BCerrar.Text = "Cerrar"
        Me.BCerrar.UseVisualStyleBackColor = True
        '
        'LInfo
        '
        Me.LInfo.Location = New System.Drawing.Point(12, 97)
        Me.LInfo.Name = "LInfo"
        Me.LInfo.Size = New System.Drawing.Size(328, 20)
        Me.LInfo.TabIndex = 8
        '
        'FRedondeo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BCerrar
        Me.ClientSize = New System.Drawing.Size(352, 161)
        Me.Controls.Add(Me.LInfo)
        Me.Controls.Add(Me.BCerrar)
        Me.Controls.Add(Me.BAplicar)
        Me.Controls.Add(Me.NDecimales)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.CoCampo)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.CoTabla)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "FRedondeo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Aplicar formato a datos: redondeo"
        CType(Me.NDecimales, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CoTabla As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CoCampo As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents NDecimales As System.Windows.Forms.NumericUpDown
    Friend WithEvents BAplicar As System.Windows.Forms.Button
    Friend WithEvents BCerrar As System.Windows.Forms.Button
    Friend WithEvents LInfo As System.Windows.Forms.Label
End Class
