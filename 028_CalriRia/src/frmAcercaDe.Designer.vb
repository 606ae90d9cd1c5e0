<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmAcercaDe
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
        Me.LApp = New System.Windows.Forms.Label()
        Me.TInfo = New System.Windows.Forms.TextBox()
        Me.BAceptar = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'LApp
        '
        Me.LApp.Dock = System.Windows.Forms.DockStyle.Top
        Me.LApp.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Bold)
        Me.LApp.Name = "LApp"
        Me.LApp.Size = New System.Drawing.Size(460, 48)
        Me.LApp.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TInfo
        '
        Me.TInfo.Location = New System.Drawing.Point(12, 56)
        Me.TInfo.Multiline = True
        Me.TInfo.Name = "TInfo"
        Me.TInfo.ReadOnly = True
        Me.TInfo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TInfo.Size = New System.Drawing.Size(436, 180)
        '
        'BAceptar
        '
        Me.BAceptar.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BAceptar.Location = New System.Drawing.Point(348, 244)
        Me.BAceptar.Name = "BAceptar"
        Me.BAceptar.Size = New System.Drawing.Size(100, 30)
        Me.BAceptar.Text = "Aceptar"
        '
        'frmAcercaDe
        '
        Me.AcceptButton = Me.BAceptar
        Me.CancelButton = Me.BAceptar
        Me.ClientSize = New System.Drawing.Size(460, 284)
        Me.Controls.Add(Me.TInfo)
        Me.Controls.Add(Me.BAceptar)
        Me.Controls.Add(Me.LApp)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAcercaDe"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Acerca de"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents LApp As System.Windows.Forms.Label
    Friend WithEvents TInfo As System.Windows.Forms.TextBox
    Friend WithEvents BAceptar As System.Windows.Forms.Button
End Class
