<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FOk
    Inherits System.Windows.Forms.Form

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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.LTexto = New System.Windows.Forms.Label()
        Me.LTexto2 = New System.Windows.Forms.Label()
        Me.BOk = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'LTexto
        '
        Me.LTexto.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LTexto.Location = New System.Drawing.Point(12, 9)
        Me.LTexto.Name = "LTexto"
        Me.LTexto.Size = New System.Drawing.Size(376, 60)
        Me.LTexto.TabIndex = 0
        Me.LTexto.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LTexto2
        '
        Me.LTexto2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LTexto2.Location = New System.Drawing.Point(12, 69)
        Me.LTexto2.Name = "LTexto2"
        Me.LTexto2.Size = New System.Drawing.Size(376, 30)
        Me.LTexto2.TabIndex = 1
        Me.LTexto2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BOk
        '
        Me.BOk.BackColor = System.Drawing.SystemColors.Control
        Me.BOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BOk.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BOk.Location = New System.Drawing.Point(126, 106)
        Me.BOk.Name = "BOk"
        Me.BOk.Size = New System.Drawing.Size(148, 40)
        Me.BOk.TabIndex = 2
        Me.BOk.Text = "Aceptar"
        Me.BOk.UseVisualStyleBackColor = False
        '
        'FOk
        '
        Me.AcceptButton = Me.BOk
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BOk
        Me.ClientSize = New System.Drawing.Size(400, 158)
        Me.Controls.Add(Me.BOk)
        Me.Controls.Add(Me.LTexto2)
        Me.Controls.Add(Me.LTexto)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FOk"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents LTexto As System.Windows.Forms.Label
    Friend WithEvents LTexto2 As System.Windows.Forms.Label
    Friend WithEvents BOk As System.Windows.Forms.Button
End Class
