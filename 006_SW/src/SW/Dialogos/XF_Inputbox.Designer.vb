Namespace SW
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class XF_Inputbox
    Inherits System.Windows.Forms.Form

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then components.Dispose()
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Private Sub InitializeComponent()
        Me.LPregunta = New System.Windows.Forms.Label()
        Me.TRespuesta = New System.Windows.Forms.TextBox()
        Me.LAviso = New System.Windows.Forms.Label()
        Me.PanelBotones = New System.Windows.Forms.FlowLayoutPanel()
        Me.BAceptar = New System.Windows.Forms.Button()
        Me.BCancelar = New System.Windows.Forms.Button()
        Me.PanelTeclado = New System.Windows.Forms.TableLayoutPanel()
        Me.SuspendLayout()
        '
        'LPregunta
        '
        Me.LPregunta.Dock = System.Windows.Forms.DockStyle.Top
        Me.LPregunta.Name = "LPregunta"
        Me.LPregunta.Padding = New System.Windows.Forms.Padding(6)
        Me.LPregunta.Size = New System.Drawing.Size(384, 44)
        '
        'TRespuesta
        '
        Me.TRespuesta.Dock = System.Windows.Forms.DockStyle.Top
        Me.TRespuesta.Name = "TRespuesta"
        Me.TRespuesta.TabIndex = 0
        '
        'LAviso
        '
        Me.LAviso.Dock = System.Windows.Forms.DockStyle.Top
        Me.LAviso.ForeColor = System.Drawing.Color.Red
        Me.LAviso.Name = "LAviso"
        Me.LAviso.Size = New System.Drawing.Size(384, 20)
        '
        'PanelTeclado
        '
        Me.PanelTeclado.ColumnCount = 3
        Me.PanelTeclado.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelTeclado.Name = "PanelTeclado"
        Me.PanelTeclado.RowCount = 4
        Me.PanelTeclado.Visible = False
        '
        'PanelBotones
        '
        Me.PanelBotones.Controls.Add(Me.BCancelar)
        Me.PanelBotones.Controls.Add(Me.BAceptar)
        Me.PanelBotones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelBotones.FlowDirection = System.Windows.Forms.FlowDirection.RightToLeft
        Me.PanelBotones.Name = "PanelBotones"
        Me.PanelBotones.Size = New System.Drawing.Size(384, 36)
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
        'XF_Inputbox
        '
        Me.AcceptButton = Me.BAceptar
        Me.CancelButton = Me.BCancelar
        Me.ClientSize = New System.Drawing.Size(384, 130)
        Me.Controls.Add(Me.PanelTeclado)
        Me.Controls.Add(Me.LAviso)
        Me.Controls.Add(Me.TRespuesta)
        Me.Controls.Add(Me.LPregunta)
        Me.Controls.Add(Me.PanelBotones)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "XF_Inputbox"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents LPregunta As System.Windows.Forms.Label
    Friend WithEvents TRespuesta As System.Windows.Forms.TextBox
    Friend WithEvents LAviso As System.Windows.Forms.Label
    Friend WithEvents PanelBotones As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents BAceptar As System.Windows.Forms.Button
    Friend WithEvents BCancelar As System.Windows.Forms.Button
    Friend WithEvents PanelTeclado As System.Windows.Forms.TableLayoutPanel
End Class
End Namespace
