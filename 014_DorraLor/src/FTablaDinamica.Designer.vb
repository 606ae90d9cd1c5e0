<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FTablaDinamica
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
        Me.PivotGridControl1 = New DevExpress.XtraPivotGrid.PivotGridControl()
        Me.PanelBotones = New DevExpress.XtraEditors.PanelControl()
        Me.BGrafico = New DevExpress.XtraEditors.SimpleButton()
        Me.SuspendLayout()
        '
        'PivotGridControl1
        '
        Me.PivotGridControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PivotGridControl1.Name = "PivotGridControl1"
        '
        'PanelBotones
        '
        Me.PanelBotones.Controls.Add(Me.BGrafico)
        Me.PanelBotones.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelBotones.Name = "PanelBotones"
        Me.PanelBotones.Size = New System.Drawing.Size(800, 34)
        '
        'BGrafico
        '
        Me.BGrafico.Location = New System.Drawing.Point(5, 5)
        Me.BGrafico.Name = "BGrafico"
        Me.BGrafico.Size = New System.Drawing.Size(90, 24)
        Me.BGrafico.Text = "Gráfico"
        '
        'FTablaDinamica
        '
        Me.ClientSize = New System.Drawing.Size(800, 500)
        Me.Controls.Add(Me.PivotGridControl1)
        Me.Controls.Add(Me.PanelBotones)
        Me.Name = "FTablaDinamica"
        Me.Text = "Tabla dinámica"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents PivotGridControl1 As DevExpress.XtraPivotGrid.PivotGridControl
    Friend WithEvents PanelBotones As DevExpress.XtraEditors.PanelControl
    Friend WithEvents BGrafico As DevExpress.XtraEditors.SimpleButton

End Class
