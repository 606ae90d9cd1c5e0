<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmLeerEan128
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
        Me.LLLectura = New System.Windows.Forms.Label()
        Me.TLectura = New System.Windows.Forms.TextBox()
        Me.TDatos = New System.Windows.Forms.TextBox()
        Me.BAceptar = New System.Windows.Forms.Button()
        Me.BCancelar = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'LLLectura
        '
        Me.LLLectura.Location = New System.Drawing.Point(12, 12)
        Me.LLLectura.Name = "LLLectura"
        Me.LLLectura.Size = New System.Drawing.Size(460, 20)
        Me.LLLectura.Text = "Lea el código EAN-128 (GS1-128):"
        '
        'TLectura
        '
        Me.TLectura.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TLectura.Location = New System.Drawing.Point(12, 36)
        Me.TLectura.Name = "TLectura"
        Me.TLectura.Size = New System.Drawing.Size(460, 27)
        '
        'TDatos
        '
        Me.TDatos.Location = New System.Drawing.Point(12, 72)
        Me.TDatos.Multiline = True
        Me.TDatos.Name = "TDatos"
        Me.TDatos.ReadOnly = True
        Me.TDatos.Size = New System.Drawing.Size(460, 180)
        '
        'BAceptar
        '
        Me.BAceptar.Location = New System.Drawing.Point(262, 262)
        Me.BAceptar.Name = "BAceptar"
        Me.BAceptar.Size = New System.Drawing.Size(100, 32)
        Me.BAceptar.Text = "(F3) Aceptar"
        '
        'BCancelar
        '
        Me.BCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BCancelar.Location = New System.Drawing.Point(372, 262)
        Me.BCancelar.Name = "BCancelar"
        Me.BCancelar.Size = New System.Drawing.Size(100, 32)
        Me.BCancelar.Text = "Cancelar"
        '
        'FrmLeerEan128
        '
        Me.CancelButton = Me.BCancelar
        Me.ClientSize = New System.Drawing.Size(484, 306)
        Me.Controls.Add(Me.LLLectura)
        Me.Controls.Add(Me.TLectura)
        Me.Controls.Add(Me.TDatos)
        Me.Controls.Add(Me.BAceptar)
        Me.Controls.Add(Me.BCancelar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmLeerEan128"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Lectura de EAN-128"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents LLLectura As System.Windows.Forms.Label
    Friend WithEvents TLectura As System.Windows.Forms.TextBox
    Friend WithEvents TDatos As System.Windows.Forms.TextBox
    Friend WithEvents BAceptar As System.Windows.Forms.Button
    Friend WithEvents BCancelar As System.Windows.Forms.Button
End Class
