<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class XF_Snap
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
        Me.LPlantilla = New DevExpress.XtraEditors.LabelControl()
        Me.GridParametros = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.SuspendLayout()
        '
        'LPlantilla
        '
        Me.LPlantilla.Dock = System.Windows.Forms.DockStyle.Top
        Me.LPlantilla.Name = "LPlantilla"
        '
        'GridParametros
        '
        Me.GridParametros.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridParametros.MainView = Me.GridView1
        Me.GridParametros.Name = "GridParametros"
        Me.GridParametros.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.GridControl = Me.GridParametros
        Me.GridView1.Name = "GridView1"
        '
        'XF_Snap
        '
        Me.ClientSize = New System.Drawing.Size(700, 450)
        Me.Controls.Add(Me.GridParametros)
        Me.Controls.Add(Me.LPlantilla)
        Me.Name = "XF_Snap"
        Me.Text = "Documento"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents LPlantilla As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GridParametros As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView

End Class
