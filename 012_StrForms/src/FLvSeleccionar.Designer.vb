<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FLvSeleccionar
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
    Friend WithEvents Lv As System.Windows.Forms.ListView
    Friend WithEvents PBotones As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents BAceptar As System.Windows.Forms.Button
    Friend WithEvents BCancelar As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.TFiltro = New System.Windows.Forms.TextBox()
        Me.Lv = New System.Windows.Forms.ListView()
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
        'Lv
        '
        Me.Lv.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lv.FullRowSelect = True
        Me.Lv.HideSelection = False
        Me.Lv.Name = "Lv"
        Me.Lv.View = System.Windows.Forms.View.Details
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
        'FLvSeleccionar
        '
        Me.AcceptButton = Me.BAceptar
        Me.CancelButton = Me.BCancelar
        Me.ClientSize = New System.Drawing.Size(480, 400)
        Me.Controls.Add(Me.Lv)
        Me.Controls.Add(Me.TFiltro)
        Me.Controls.Add(Me.PBotones)
        Me.Name = "FLvSeleccionar"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.PBotones.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
