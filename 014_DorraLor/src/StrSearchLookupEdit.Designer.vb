<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class StrSearchLookupEdit
    Inherits System.Windows.Forms.UserControl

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
        Me.LTitulo = New DevExpress.XtraEditors.LabelControl()
        Me.TCodigo = New DevExpress.XtraEditors.ButtonEdit()
        Me.SLNombre = New DevExpress.XtraEditors.SearchLookUpEdit()
        Me.SuspendLayout()
        '
        'SLNombre
        '
        Me.SLNombre.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SLNombre.Name = "SLNombre"
        Me.SLNombre.TabIndex = 1
        '
        'TCodigo
        '
        Me.TCodigo.Dock = System.Windows.Forms.DockStyle.Left
        Me.TCodigo.Name = "TCodigo"
        Me.TCodigo.Width = 100
        Me.TCodigo.TabIndex = 0
        '
        'LTitulo
        '
        Me.LTitulo.Dock = System.Windows.Forms.DockStyle.Left
        Me.LTitulo.Name = "LTitulo"
        Me.LTitulo.Visible = False
        '
        'StrSearchLookupEdit
        '
        Me.Controls.Add(Me.SLNombre)
        Me.Controls.Add(Me.TCodigo)
        Me.Controls.Add(Me.LTitulo)
        Me.Name = "StrSearchLookupEdit"
        Me.Size = New System.Drawing.Size(400, 20)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents LTitulo As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TCodigo As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents SLNombre As DevExpress.XtraEditors.SearchLookUpEdit

End Class
