<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FSeleccionBotones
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
        Me.LPregunta = New DevExpress.XtraEditors.LabelControl()
        Me.PanelBotones = New System.Windows.Forms.FlowLayoutPanel()
        Me.BCancelar = New DevExpress.XtraEditors.SimpleButton()
        Me.SuspendLayout()
        '
        'LPregunta
        '
        Me.LPregunta.Dock = System.Windows.Forms.DockStyle.Top
        Me.LPregunta.Name = "LPregunta"
        '
        'PanelBotones
        '
        Me.PanelBotones.AutoScroll = True
        Me.PanelBotones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelBotones.Name = "PanelBotones"
        '
        'BCancelar
        '
        Me.BCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BCancelar.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BCancelar.Name = "BCancelar"
        Me.BCancelar.Size = New System.Drawing.Size(600, 40)
        Me.BCancelar.Text = "Cancelar"
        '
        'FSeleccionBotones
        '
        Me.CancelButton = Me.BCancelar
        Me.ClientSize = New System.Drawing.Size(600, 400)
        Me.Controls.Add(Me.PanelBotones)
        Me.Controls.Add(Me.LPregunta)
        Me.Controls.Add(Me.BCancelar)
        Me.Name = "FSeleccionBotones"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents LPregunta As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PanelBotones As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents BCancelar As DevExpress.XtraEditors.SimpleButton

End Class
