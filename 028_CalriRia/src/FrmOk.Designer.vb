<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmOk
    Inherits System.Windows.Forms.Form

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then components.Dispose()
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.LMensaje = New System.Windows.Forms.Label()
        Me.TMensaje = New System.Windows.Forms.TextBox()
        Me.PanelBotones = New System.Windows.Forms.Panel()
        Me.BAceptar = New System.Windows.Forms.Button()
        Me.BNo = New System.Windows.Forms.Button()
        Me.TimerCerrar = New System.Windows.Forms.Timer(Me.components)
        Me.PanelBotones.SuspendLayout()
        Me.SuspendLayout()
        '
        'LMensaje
        '
        Me.LMensaje.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LMensaje.Font = New System.Drawing.Font("Tahoma", 18.0!, System.Drawing.FontStyle.Bold)
        Me.LMensaje.Name = "LMensaje"
        Me.LMensaje.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TMensaje
        '
        Me.TMensaje.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TMensaje.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.TMensaje.Multiline = True
        Me.TMensaje.Name = "TMensaje"
        Me.TMensaje.ReadOnly = True
        Me.TMensaje.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TMensaje.Visible = False
        '
        'PanelBotones
        '
        Me.PanelBotones.Controls.Add(Me.BNo)
        Me.PanelBotones.Controls.Add(Me.BAceptar)
        Me.PanelBotones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelBotones.Name = "PanelBotones"
        Me.PanelBotones.Size = New System.Drawing.Size(560, 64)
        '
        'BAceptar
        '
        Me.BAceptar.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right
        Me.BAceptar.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BAceptar.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Bold)
        Me.BAceptar.Location = New System.Drawing.Point(400, 8)
        Me.BAceptar.Name = "BAceptar"
        Me.BAceptar.Size = New System.Drawing.Size(150, 48)
        Me.BAceptar.Text = "Aceptar"
        '
        'BNo
        '
        Me.BNo.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right
        Me.BNo.DialogResult = System.Windows.Forms.DialogResult.No
        Me.BNo.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Bold)
        Me.BNo.Location = New System.Drawing.Point(240, 8)
        Me.BNo.Name = "BNo"
        Me.BNo.Size = New System.Drawing.Size(150, 48)
        Me.BNo.Text = "No"
        Me.BNo.Visible = False
        '
        'FrmOk
        '
        Me.AcceptButton = Me.BAceptar
        Me.ClientSize = New System.Drawing.Size(560, 260)
        Me.Controls.Add(Me.LMensaje)
        Me.Controls.Add(Me.TMensaje)
        Me.Controls.Add(Me.PanelBotones)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmOk"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.TopMost = True
        Me.PanelBotones.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents LMensaje As System.Windows.Forms.Label
    Friend WithEvents TMensaje As System.Windows.Forms.TextBox
    Friend WithEvents PanelBotones As System.Windows.Forms.Panel
    Friend WithEvents BAceptar As System.Windows.Forms.Button
    Friend WithEvents BNo As System.Windows.Forms.Button
    Friend WithEvents TimerCerrar As System.Windows.Forms.Timer
End Class
