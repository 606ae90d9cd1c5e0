<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FColumna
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
        Me.LTitulo = New DevExpress.XtraEditors.LabelControl()
        Me.TTitulo = New DevExpress.XtraEditors.TextEdit()
        Me.LFormato = New DevExpress.XtraEditors.LabelControl()
        Me.TFormato = New DevExpress.XtraEditors.TextEdit()
        Me.LExpresion = New DevExpress.XtraEditors.LabelControl()
        Me.TExpresion = New DevExpress.XtraEditors.MemoEdit()
        Me.BAceptar = New DevExpress.XtraEditors.SimpleButton()
        Me.BCancelar = New DevExpress.XtraEditors.SimpleButton()
        Me.SuspendLayout()
        '
        'LTitulo
        '
        Me.LTitulo.Location = New System.Drawing.Point(12, 15)
        Me.LTitulo.Name = "LTitulo"
        Me.LTitulo.Text = "Título"
        '
        'TTitulo
        '
        Me.TTitulo.Location = New System.Drawing.Point(110, 12)
        Me.TTitulo.Name = "TTitulo"
        Me.TTitulo.Size = New System.Drawing.Size(300, 20)
        Me.TTitulo.TabIndex = 0
        '
        'LFormato
        '
        Me.LFormato.Location = New System.Drawing.Point(12, 45)
        Me.LFormato.Name = "LFormato"
        Me.LFormato.Text = "Formato"
        '
        'TFormato
        '
        Me.TFormato.Location = New System.Drawing.Point(110, 42)
        Me.TFormato.Name = "TFormato"
        Me.TFormato.Size = New System.Drawing.Size(300, 20)
        Me.TFormato.TabIndex = 1
        '
        'LExpresion
        '
        Me.LExpresion.Location = New System.Drawing.Point(12, 75)
        Me.LExpresion.Name = "LExpresion"
        Me.LExpresion.Text = "Expresión"
        '
        'TExpresion
        '
        Me.TExpresion.Location = New System.Drawing.Point(110, 72)
        Me.TExpresion.Name = "TExpresion"
        Me.TExpresion.Size = New System.Drawing.Size(300, 80)
        Me.TExpresion.TabIndex = 2
        '
        'BAceptar
        '
        Me.BAceptar.Location = New System.Drawing.Point(234, 165)
        Me.BAceptar.Name = "BAceptar"
        Me.BAceptar.Size = New System.Drawing.Size(85, 25)
        Me.BAceptar.TabIndex = 3
        Me.BAceptar.Text = "Aceptar"
        '
        'BCancelar
        '
        Me.BCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BCancelar.Location = New System.Drawing.Point(325, 165)
        Me.BCancelar.Name = "BCancelar"
        Me.BCancelar.Size = New System.Drawing.Size(85, 25)
        Me.BCancelar.TabIndex = 4
        Me.BCancelar.Text = "Cancelar"
        '
        'FColumna
        '
        Me.AcceptButton = Me.BAceptar
        Me.CancelButton = Me.BCancelar
        Me.ClientSize = New System.Drawing.Size(424, 202)
        Me.Controls.Add(Me.LTitulo)
        Me.Controls.Add(Me.TTitulo)
        Me.Controls.Add(Me.LFormato)
        Me.Controls.Add(Me.TFormato)
        Me.Controls.Add(Me.LExpresion)
        Me.Controls.Add(Me.TExpresion)
        Me.Controls.Add(Me.BAceptar)
        Me.Controls.Add(Me.BCancelar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FColumna"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Propiedades de columna"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents LTitulo As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TTitulo As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LFormato As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TFormato As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LExpresion As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TExpresion As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents BAceptar As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BCancelar As DevExpress.XtraEditors.SimpleButton

End Class
