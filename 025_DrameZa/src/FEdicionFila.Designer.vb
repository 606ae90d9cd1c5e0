<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FEdicionFila
    Inherits System.Windows.Forms.Form

    Friend WithEvents Grid As System.Windows.Forms.DataGridView
    Friend WithEvents PanelBotones As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents BAceptar As System.Windows.Forms.Button
    Friend WithEvents BCancelar As System.Windows.Forms.Button

    Private Sub InitializeComponent()
        Me.Grid = New System.Windows.Forms.DataGridView()
        Me.PanelBotones = New System.Windows.Forms.FlowLayoutPanel()
        Me.BAceptar = New System.Windows.Forms.Button()
        Me.BCancelar = New System.Windows.Forms.Button()
        Me.Grid.Dock = DockStyle.Fill
        Me.Grid.AllowUserToAddRows = False
        Me.Grid.AllowUserToDeleteRows = False
        Me.Grid.RowHeadersVisible = False
        Me.Grid.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
        Me.Grid.Columns.Add("Campo", "Campo")
        Me.Grid.Columns.Add("Valor", "Valor")
        Me.Grid.Columns(0).ReadOnly = True
        Me.Grid.Columns(0).FillWeight = 40
        Me.PanelBotones.Dock = DockStyle.Bottom
        Me.PanelBotones.FlowDirection = FlowDirection.RightToLeft
        Me.PanelBotones.Height = 36
        Me.BAceptar.Text = "Aceptar"
        Me.BCancelar.Text = "Cancelar"
        Me.BCancelar.DialogResult = DialogResult.Cancel
        Me.PanelBotones.Controls.AddRange({Me.BCancelar, Me.BAceptar})
        Me.Controls.Add(Me.Grid)
        Me.Controls.Add(Me.PanelBotones)
        Me.AcceptButton = Me.BAceptar
        Me.CancelButton = Me.BCancelar
        Me.ClientSize = New System.Drawing.Size(480, 560)
        Me.StartPosition = FormStartPosition.CenterParent
    End Sub
End Class
