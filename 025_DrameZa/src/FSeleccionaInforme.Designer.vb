<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FSeleccionaInforme
    Inherits System.Windows.Forms.Form

    Friend WithEvents TFiltro As System.Windows.Forms.TextBox
    Friend WithEvents Grid As System.Windows.Forms.DataGridView
    Friend WithEvents PanelBotones As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents BAceptar As System.Windows.Forms.Button
    Friend WithEvents BCancelar As System.Windows.Forms.Button
    Friend WithEvents BOpciones As System.Windows.Forms.Button
    Friend WithEvents ChVistaPrevia As System.Windows.Forms.CheckBox

    Private Sub InitializeComponent()
        Me.TFiltro = New System.Windows.Forms.TextBox()
        Me.Grid = New System.Windows.Forms.DataGridView()
        Me.PanelBotones = New System.Windows.Forms.FlowLayoutPanel()
        Me.BAceptar = New System.Windows.Forms.Button()
        Me.BCancelar = New System.Windows.Forms.Button()
        Me.BOpciones = New System.Windows.Forms.Button()
        Me.ChVistaPrevia = New System.Windows.Forms.CheckBox()
        Me.TFiltro.Dock = DockStyle.Top
        Me.Grid.Dock = DockStyle.Fill
        Me.Grid.ReadOnly = True
        Me.Grid.AllowUserToAddRows = False
        Me.Grid.RowHeadersVisible = False
        Me.Grid.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        Me.Grid.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
        Me.PanelBotones.Dock = DockStyle.Bottom
        Me.PanelBotones.FlowDirection = FlowDirection.RightToLeft
        Me.PanelBotones.Height = 36
        Me.BAceptar.Text = "Aceptar"
        Me.BCancelar.Text = "Cancelar"
        Me.BCancelar.DialogResult = DialogResult.Cancel
        Me.BOpciones.Text = "Opciones..."
        Me.BOpciones.AutoSize = True
        Me.ChVistaPrevia.Text = "Vista previa"
        Me.ChVistaPrevia.AutoSize = True
        Me.PanelBotones.Controls.AddRange({Me.BCancelar, Me.BAceptar, Me.BOpciones, Me.ChVistaPrevia})
        Me.Controls.Add(Me.Grid)
        Me.Controls.Add(Me.TFiltro)
        Me.Controls.Add(Me.PanelBotones)
        Me.AcceptButton = Me.BAceptar
        Me.CancelButton = Me.BCancelar
        Me.ClientSize = New System.Drawing.Size(560, 420)
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.Text = "Seleccione informe"
    End Sub
End Class
