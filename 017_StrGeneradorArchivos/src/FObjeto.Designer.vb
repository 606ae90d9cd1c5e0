<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FObjeto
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
        Me.PGObjeto = New System.Windows.Forms.PropertyGrid()
        Me.PanelBotones = New System.Windows.Forms.FlowLayoutPanel()
        Me.BCancelar = New System.Windows.Forms.Button()
        Me.BAceptar = New System.Windows.Forms.Button()
        Me.PanelBotones.SuspendLayout()
        Me.SuspendLayout()
        '
        'PGObjeto
        '
        Me.PGObjeto.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PGObjeto.Name = "PGObjeto"
        Me.PGObjeto.PropertySort = System.Windows.Forms.PropertySort.NoSort
        Me.PGObjeto.TabIndex = 0
        Me.PGObjeto.ToolbarVisible = False
        '
        'PanelBotones
        '
        Me.PanelBotones.Controls.Add(Me.BCancelar)
        Me.PanelBotones.Controls.Add(Me.BAceptar)
        Me.PanelBotones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelBotones.FlowDirection = System.Windows.Forms.FlowDirection.RightToLeft
        Me.PanelBotones.Name = "PanelBotones"
        Me.PanelBotones.Size = New System.Drawing.Size(384, 34)
        Me.PanelBotones.TabIndex = 1
        '
        'BCancelar
        '
        Me.BCancelar.Name = "BCancelar"
        Me.BCancelar.Size = New System.Drawing.Size(75, 25)
        Me.BCancelar.TabIndex = 1
        Me.BCancelar.Text = "Cancelar"
        '
        'BAceptar
        '
        Me.BAceptar.Name = "BAceptar"
        Me.BAceptar.Size = New System.Drawing.Size(75, 25)
        Me.BAceptar.TabIndex = 0
        Me.BAceptar.Text = "Aceptar"
        '
        'FObjeto
        '
        Me.AcceptButton = Me.BAceptar
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BCancelar
        Me.ClientSize = New System.Drawing.Size(384, 461)
        Me.Controls.Add(Me.PGObjeto)
        Me.Controls.Add(Me.PanelBotones)
        Me.MinimizeBox = False
        Me.Name = "FObjeto"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Objeto"
        Me.PanelBotones.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents PGObjeto As System.Windows.Forms.PropertyGrid
    Friend WithEvents PanelBotones As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents BCancelar As System.Windows.Forms.Button
    Friend WithEvents BAceptar As System.Windows.Forms.Button
End Class
