Namespace SW
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FUtilError
    Inherits System.Windows.Forms.Form

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then components.Dispose()
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Private Sub InitializeComponent()
        Me.LMensaje = New System.Windows.Forms.Label()
        Me.TDetalle = New System.Windows.Forms.TextBox()
        Me.PanelBotones = New System.Windows.Forms.FlowLayoutPanel()
        Me.BAceptar = New System.Windows.Forms.Button()
        Me.BCopiar = New System.Windows.Forms.Button()
        Me.PanelBotones.SuspendLayout()
        Me.SuspendLayout()
        '
        'LMensaje
        '
        Me.LMensaje.Dock = System.Windows.Forms.DockStyle.Top
        Me.LMensaje.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold)
        Me.LMensaje.ForeColor = System.Drawing.Color.DarkRed
        Me.LMensaje.Name = "LMensaje"
        Me.LMensaje.Padding = New System.Windows.Forms.Padding(8)
        Me.LMensaje.Size = New System.Drawing.Size(560, 70)
        '
        'TDetalle
        '
        Me.TDetalle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TDetalle.Multiline = True
        Me.TDetalle.Name = "TDetalle"
        Me.TDetalle.ReadOnly = True
        Me.TDetalle.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TDetalle.WordWrap = False
        '
        'PanelBotones
        '
        Me.PanelBotones.Controls.Add(Me.BAceptar)
        Me.PanelBotones.Controls.Add(Me.BCopiar)
        Me.PanelBotones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelBotones.FlowDirection = System.Windows.Forms.FlowDirection.RightToLeft
        Me.PanelBotones.Name = "PanelBotones"
        Me.PanelBotones.Size = New System.Drawing.Size(560, 36)
        '
        'BAceptar
        '
        Me.BAceptar.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BAceptar.Name = "BAceptar"
        Me.BAceptar.Size = New System.Drawing.Size(90, 26)
        Me.BAceptar.Text = "Aceptar"
        '
        'BCopiar
        '
        Me.BCopiar.Name = "BCopiar"
        Me.BCopiar.Size = New System.Drawing.Size(90, 26)
        Me.BCopiar.Text = "Copiar"
        '
        'FUtilError
        '
        Me.AcceptButton = Me.BAceptar
        Me.CancelButton = Me.BAceptar
        Me.ClientSize = New System.Drawing.Size(560, 300)
        Me.Controls.Add(Me.TDetalle)
        Me.Controls.Add(Me.LMensaje)
        Me.Controls.Add(Me.PanelBotones)
        Me.MinimizeBox = False
        Me.Name = "FUtilError"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Error"
        Me.PanelBotones.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents LMensaje As System.Windows.Forms.Label
    Friend WithEvents TDetalle As System.Windows.Forms.TextBox
    Friend WithEvents PanelBotones As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents BAceptar As System.Windows.Forms.Button
    Friend WithEvents BCopiar As System.Windows.Forms.Button
End Class
End Namespace
