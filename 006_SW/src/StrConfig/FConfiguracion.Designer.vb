Namespace StrConfig
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FConfiguracion
    Inherits System.Windows.Forms.Form

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then components.Dispose()
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Private Sub InitializeComponent()
        Me.LArchivo = New System.Windows.Forms.Label()
        Me.GClaves = New System.Windows.Forms.DataGridView()
        Me.CClave = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CValor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PanelBotones = New System.Windows.Forms.FlowLayoutPanel()
        Me.BAceptar = New System.Windows.Forms.Button()
        Me.BCancelar = New System.Windows.Forms.Button()
        CType(Me.GClaves, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelBotones.SuspendLayout()
        Me.SuspendLayout()
        '
        'LArchivo
        '
        Me.LArchivo.AutoEllipsis = True
        Me.LArchivo.Dock = System.Windows.Forms.DockStyle.Top
        Me.LArchivo.Name = "LArchivo"
        Me.LArchivo.Padding = New System.Windows.Forms.Padding(4)
        Me.LArchivo.Size = New System.Drawing.Size(520, 24)
        '
        'CClave
        '
        Me.CClave.HeaderText = "Clave"
        Me.CClave.Name = "CClave"
        Me.CClave.Width = 180
        '
        'CValor
        '
        Me.CValor.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.CValor.HeaderText = "Valor"
        Me.CValor.Name = "CValor"
        '
        'GClaves
        '
        Me.GClaves.AllowUserToAddRows = True
        Me.GClaves.AllowUserToDeleteRows = True
        Me.GClaves.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CClave, Me.CValor})
        Me.GClaves.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GClaves.Name = "GClaves"
        Me.GClaves.RowHeadersWidth = 24
        Me.GClaves.TabIndex = 0
        '
        'PanelBotones
        '
        Me.PanelBotones.Controls.Add(Me.BCancelar)
        Me.PanelBotones.Controls.Add(Me.BAceptar)
        Me.PanelBotones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelBotones.FlowDirection = System.Windows.Forms.FlowDirection.RightToLeft
        Me.PanelBotones.Name = "PanelBotones"
        Me.PanelBotones.Size = New System.Drawing.Size(520, 36)
        '
        'BAceptar
        '
        Me.BAceptar.Name = "BAceptar"
        Me.BAceptar.Size = New System.Drawing.Size(90, 26)
        Me.BAceptar.TabIndex = 1
        Me.BAceptar.Text = "Aceptar"
        '
        'BCancelar
        '
        Me.BCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BCancelar.Name = "BCancelar"
        Me.BCancelar.Size = New System.Drawing.Size(90, 26)
        Me.BCancelar.TabIndex = 2
        Me.BCancelar.Text = "Cancelar"
        '
        'FConfiguracion
        '
        Me.CancelButton = Me.BCancelar
        Me.ClientSize = New System.Drawing.Size(520, 360)
        Me.Controls.Add(Me.GClaves)
        Me.Controls.Add(Me.LArchivo)
        Me.Controls.Add(Me.PanelBotones)
        Me.MinimizeBox = False
        Me.Name = "FConfiguracion"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Configuración"
        CType(Me.GClaves, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelBotones.ResumeLayout(False)
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents LArchivo As System.Windows.Forms.Label
    Friend WithEvents GClaves As System.Windows.Forms.DataGridView
    Friend WithEvents CClave As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CValor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PanelBotones As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents BAceptar As System.Windows.Forms.Button
    Friend WithEvents BCancelar As System.Windows.Forms.Button
End Class
End Namespace
