<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FListaPropiedades
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Private components As System.ComponentModel.IContainer
    Friend WithEvents TFiltro As System.Windows.Forms.TextBox
    Friend WithEvents LbLista As System.Windows.Forms.ListBox
    Friend WithEvents PBotones As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents BAceptar As System.Windows.Forms.Button
    Friend WithEvents BCancelar As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.TFiltro = New System.Windows.Forms.TextBox()
        Me.LbLista = New System.Windows.Forms.ListBox()
        Me.PBotones = New System.Windows.Forms.FlowLayoutPanel()
        Me.BAceptar = New System.Windows.Forms.Button()
        Me.BCancelar = New System.Windows.Forms.Button()
        Me.PBotones.SuspendLayout()
        Me.SuspendLayout()
        '
        'TFiltro
        '
        Me.TFiltro.Dock = System.Windows.Forms.DockStyle.Top
        Me.TFiltro.Name = "TFiltro"
        '
        'LbLista
        '
        Me.LbLista.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LbLista.IntegralHeight = False
        Me.LbLista.Name = "LbLista"
        Me.LbLista.Sorted = True
        '
        'PBotones
        '
        Me.PBotones.Controls.Add(Me.BCancelar)
        Me.PBotones.Controls.Add(Me.BAceptar)
        Me.PBotones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PBotones.FlowDirection = System.Windows.Forms.FlowDirection.RightToLeft
        Me.PBotones.Height = 34
        Me.PBotones.Name = "PBotones"
        '
        'BAceptar
        '
        Me.BAceptar.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BAceptar.Name = "BAceptar"
        Me.BAceptar.Text = "&Aceptar"
        '
        'BCancelar
        '
        Me.BCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BCancelar.Name = "BCancelar"
        Me.BCancelar.Text = "&Cancelar"
        '
        'FListaPropiedades
        '
        Me.AcceptButton = Me.BAceptar
        Me.CancelButton = Me.BCancelar
        Me.ClientSize = New System.Drawing.Size(300, 420)
        Me.Controls.Add(Me.LbLista)
        Me.Controls.Add(Me.TFiltro)
        Me.Controls.Add(Me.PBotones)
        Me.Name = "FListaPropiedades"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Propiedades"
        Me.PBotones.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
