<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class GroupControlFechas
    Inherits DevExpress.XtraEditors.GroupControl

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
        Me.LDesde = New DevExpress.XtraEditors.LabelControl()
        Me.TDesde = New DevExpress.XtraEditors.DateEdit()
        Me.LHasta = New DevExpress.XtraEditors.LabelControl()
        Me.THasta = New DevExpress.XtraEditors.DateEdit()
        Me.SuspendLayout()
        '
        'LDesde
        '
        Me.LDesde.Location = New System.Drawing.Point(10, 30)
        Me.LDesde.Name = "LDesde"
        Me.LDesde.Text = "Desde"
        '
        'TDesde
        '
        Me.TDesde.Location = New System.Drawing.Point(60, 27)
        Me.TDesde.Name = "TDesde"
        Me.TDesde.Size = New System.Drawing.Size(110, 20)
        Me.TDesde.TabIndex = 0
        '
        'LHasta
        '
        Me.LHasta.Location = New System.Drawing.Point(185, 30)
        Me.LHasta.Name = "LHasta"
        Me.LHasta.Text = "Hasta"
        '
        'THasta
        '
        Me.THasta.Location = New System.Drawing.Point(235, 27)
        Me.THasta.Name = "THasta"
        Me.THasta.Size = New System.Drawing.Size(110, 20)
        Me.THasta.TabIndex = 1
        '
        'GroupControlFechas
        '
        Me.Controls.Add(Me.LDesde)
        Me.Controls.Add(Me.TDesde)
        Me.Controls.Add(Me.LHasta)
        Me.Controls.Add(Me.THasta)
        Me.Size = New System.Drawing.Size(360, 82)
        Me.Text = "Fecha"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents LDesde As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TDesde As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LHasta As DevExpress.XtraEditors.LabelControl
    Friend WithEvents THasta As DevExpress.XtraEditors.DateEdit

End Class
