<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FLogCfg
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
        Me.LDias = New DevExpress.XtraEditors.LabelControl()
        Me.TDias = New DevExpress.XtraEditors.TextEdit()
        Me.LNumRegistros = New DevExpress.XtraEditors.LabelControl()
        Me.TNumRegistros = New DevExpress.XtraEditors.TextEdit()
        Me.BAceptar = New DevExpress.XtraEditors.SimpleButton()
        Me.BCancelar = New DevExpress.XtraEditors.SimpleButton()
        Me.SuspendLayout()
        '
        'LDias
        '
        Me.LDias.Location = New System.Drawing.Point(12, 15)
        Me.LDias.Name = "LDias"
        Me.LDias.Text = "Días que se guardan"
        '
        'TDias
        '
        Me.TDias.Location = New System.Drawing.Point(200, 12)
        Me.TDias.Name = "TDias"
        Me.TDias.Size = New System.Drawing.Size(100, 20)
        Me.TDias.TabIndex = 0
        '
        'LNumRegistros
        '
        Me.LNumRegistros.Location = New System.Drawing.Point(12, 45)
        Me.LNumRegistros.Name = "LNumRegistros"
        Me.LNumRegistros.Text = "Número mínimo de registros"
        '
        'TNumRegistros
        '
        Me.TNumRegistros.Location = New System.Drawing.Point(200, 42)
        Me.TNumRegistros.Name = "TNumRegistros"
        Me.TNumRegistros.Size = New System.Drawing.Size(100, 20)
        Me.TNumRegistros.TabIndex = 1
        '
        'BAceptar
        '
        Me.BAceptar.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BAceptar.Location = New System.Drawing.Point(124, 80)
        Me.BAceptar.Name = "BAceptar"
        Me.BAceptar.Size = New System.Drawing.Size(85, 25)
        Me.BAceptar.TabIndex = 2
        Me.BAceptar.Text = "Aceptar"
        '
        'BCancelar
        '
        Me.BCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BCancelar.Location = New System.Drawing.Point(215, 80)
        Me.BCancelar.Name = "BCancelar"
        Me.BCancelar.Size = New System.Drawing.Size(85, 25)
        Me.BCancelar.TabIndex = 3
        Me.BCancelar.Text = "Cancelar"
        '
        'FLogCfg
        '
        Me.AcceptButton = Me.BAceptar
        Me.CancelButton = Me.BCancelar
        Me.ClientSize = New System.Drawing.Size(314, 117)
        Me.Controls.Add(Me.LDias)
        Me.Controls.Add(Me.TDias)
        Me.Controls.Add(Me.LNumRegistros)
        Me.Controls.Add(Me.TNumRegistros)
        Me.Controls.Add(Me.BAceptar)
        Me.Controls.Add(Me.BCancelar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FLogCfg"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Configuración del log"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents LDias As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TDias As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LNumRegistros As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TNumRegistros As DevExpress.XtraEditors.TextEdit
    Friend WithEvents BAceptar As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BCancelar As DevExpress.XtraEditors.SimpleButton

End Class
