<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FBorrarTablas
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
        Me.LTablas = New System.Windows.Forms.CheckedListBox()
        Me.ChTodas = New System.Windows.Forms.CheckBox()
        Me.BBorrar = New System.Windows.Forms.Button()
        Me.BCerrar = New System.Windows.Forms.Button()
        Me.LInfo = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'LTablas
        '
        Me.LTablas.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LTablas.CheckOnClick = True
        Me.LTablas.FormattingEnabled = True
        Me.LTablas.Location = New System.Drawing.Point(12, 35)
        Me.LTablas.Name = "LTablas"
        Me.LTablas.Size = New System.Drawing.Size(360, 334)
        Me.LTablas.TabIndex = 1
        '
        'ChTodas
        '
        Me.ChTodas.AutoSize = True
        Me.ChTodas.Location = New System.Drawing.Point(12, 12)
        Me.ChTodas.Name = "ChTodas"
        Me.ChTodas.Size = New System.Drawing.Size(56, 17)
        Me.ChTodas.TabIndex = 0
        Me.ChTodas.Text = "Todas"
        Me.ChTodas.UseVisualStyleBackColor = True
        '
        'BBorrar
        '
        Me.BBorrar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BBorrar.Location = New System.Drawing.Point(216, 404)
        Me.BBorrar.Name = "BBorrar"
        Me.BBorrar.Size = New System.Drawing.Size(75, 25)
        Me.BBorrar.TabIndex = 2
        Me.BBorrar.Text = "Borrar"
        Me.BBorrar.UseVisualStyleBackColor = True
        '
        'BCerrar
        '
        Me.BCerrar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BCerrar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BCerrar.Location = New System.Drawing.Point(297, 404)
        Me.BCerrar.Name = "BCerrar"
        Me.BCerrar.Size = New System.Drawing.Size(75, 25)
        Me.BCerrar.TabIndex = 3
        Me.BCerrar.Text = "Cerrar"
        Me.BCerrar.UseVisualStyleBackColor = True
        '
        'LInfo
        '
        Me.LInfo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LInfo.Location = New System.Drawing.Point(12, 378)
        Me.LInfo.Name = "LInfo"
        Me.LInfo.Size = New System.Drawing.Size(360, 20)
        Me.LInfo.TabIndex = 4
        '
        'FBorrarTablas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BCerrar
        Me.ClientSize = New System.Drawing.Size(384, 441)
        Me.Controls.Add(Me.LInfo)
        Me.Controls.Add(Me.BCerrar)
        Me.Controls.Add(Me.BBorrar)
        Me.Controls.Add(Me.ChTodas)
        Me.Controls.Add(Me.LTablas)
        Me.Name = "FBorrarTablas"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Borrar contenido de tablas"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents LTablas As System.Windows.Forms.CheckedListBox
    Friend WithEvents ChTodas As System.Windows.Forms.CheckBox
    Friend WithEvents BBorrar As System.Windows.Forms.Button
    Friend WithEvents BCerrar As System.Windows.Forms.Button
    Friend WithEvents LInfo As System.Windows.Forms.Label
End Class
