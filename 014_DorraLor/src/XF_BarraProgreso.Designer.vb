<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class XF_BarraProgreso
    Inherits DevExpress.XtraEditors.XtraForm

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.LSubtitulo = New DevExpress.XtraEditors.LabelControl()
        Me.Barra = New System.Windows.Forms.ProgressBar()
        Me.LInfo = New DevExpress.XtraEditors.LabelControl()
        Me.SuspendLayout()
        '
        'LSubtitulo
        '
        Me.LSubtitulo.Location = New System.Drawing.Point(12, 10)
        Me.LSubtitulo.Name = "LSubtitulo"
        '
        'Barra
        '
        Me.Barra.Location = New System.Drawing.Point(12, 32)
        Me.Barra.Name = "Barra"
        Me.Barra.Size = New System.Drawing.Size(376, 22)
        '
        'LInfo
        '
        Me.LInfo.Location = New System.Drawing.Point(12, 62)
        Me.LInfo.Name = "LInfo"
        '
        'XF_BarraProgreso
        '
        Me.ClientSize = New System.Drawing.Size(400, 86)
        Me.ControlBox = False
        Me.Controls.Add(Me.LSubtitulo)
        Me.Controls.Add(Me.Barra)
        Me.Controls.Add(Me.LInfo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "XF_BarraProgreso"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents LSubtitulo As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Barra As System.Windows.Forms.ProgressBar
    Friend WithEvents LInfo As DevExpress.XtraEditors.LabelControl

End Class
