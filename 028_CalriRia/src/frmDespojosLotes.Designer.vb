<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmDespojosLotes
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
        Me.LLLote = New System.Windows.Forms.Label()
        Me.TLote = New System.Windows.Forms.TextBox()
        Me.LLArticulo = New System.Windows.Forms.Label()
        Me.BArticulo = New System.Windows.Forms.Button()
        Me.LLEtiqueta = New System.Windows.Forms.Label()
        Me.BEtiqueta = New System.Windows.Forms.Button()
        Me.LLNumero = New System.Windows.Forms.Label()
        Me.NNumero = New System.Windows.Forms.NumericUpDown()
        Me.BImprimir = New System.Windows.Forms.Button()
        Me.BCerrar = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'LLLote
        '
        Me.LLLote.Location = New System.Drawing.Point(12, 16)
        Me.LLLote.Size = New System.Drawing.Size(90, 20)
        Me.LLLote.Text = "Lote"
        Me.LLLote.Name = "LLLote"
        '
        'TLote
        '
        Me.TLote.Location = New System.Drawing.Point(108, 12)
        Me.TLote.Size = New System.Drawing.Size(180, 24)
        Me.TLote.Name = "TLote"
        '
        'LLArticulo
        '
        Me.LLArticulo.Location = New System.Drawing.Point(12, 50)
        Me.LLArticulo.Size = New System.Drawing.Size(90, 20)
        Me.LLArticulo.Text = "Artículo"
        Me.LLArticulo.Name = "LLArticulo"
        '
        'BArticulo
        '
        Me.BArticulo.Location = New System.Drawing.Point(108, 46)
        Me.BArticulo.Size = New System.Drawing.Size(290, 28)
        Me.BArticulo.Text = "..."
        Me.BArticulo.Name = "BArticulo"
        '
        'LLEtiqueta
        '
        Me.LLEtiqueta.Location = New System.Drawing.Point(12, 86)
        Me.LLEtiqueta.Size = New System.Drawing.Size(90, 20)
        Me.LLEtiqueta.Text = "Etiqueta"
        Me.LLEtiqueta.Name = "LLEtiqueta"
        '
        'BEtiqueta
        '
        Me.BEtiqueta.Location = New System.Drawing.Point(108, 82)
        Me.BEtiqueta.Size = New System.Drawing.Size(290, 28)
        Me.BEtiqueta.Text = "..."
        Me.BEtiqueta.Name = "BEtiqueta"
        '
        'LLNumero
        '
        Me.LLNumero.Location = New System.Drawing.Point(12, 124)
        Me.LLNumero.Size = New System.Drawing.Size(90, 20)
        Me.LLNumero.Text = "Nº etiquetas"
        Me.LLNumero.Name = "LLNumero"
        '
        'NNumero
        '
        Me.NNumero.Location = New System.Drawing.Point(108, 122)
        Me.NNumero.Size = New System.Drawing.Size(80, 24)
        Me.NNumero.Minimum = 1
        Me.NNumero.Maximum = 999
        Me.NNumero.Value = 1
        Me.NNumero.Name = "NNumero"
        '
        'BImprimir
        '
        Me.BImprimir.Location = New System.Drawing.Point(188, 170)
        Me.BImprimir.Size = New System.Drawing.Size(110, 32)
        Me.BImprimir.Text = "(F3) Imprimir"
        Me.BImprimir.Name = "BImprimir"
        '
        'BCerrar
        '
        Me.BCerrar.Location = New System.Drawing.Point(308, 170)
        Me.BCerrar.Size = New System.Drawing.Size(90, 32)
        Me.BCerrar.Text = "Cerrar"
        Me.BCerrar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BCerrar.Name = "BCerrar"
        '
        'frmDespojosLotes
        '
        Me.ClientSize = New System.Drawing.Size(420, 220)
        Me.Controls.Add(Me.LLLote)
        Me.Controls.Add(Me.TLote)
        Me.Controls.Add(Me.LLArticulo)
        Me.Controls.Add(Me.BArticulo)
        Me.Controls.Add(Me.LLEtiqueta)
        Me.Controls.Add(Me.BEtiqueta)
        Me.Controls.Add(Me.LLNumero)
        Me.Controls.Add(Me.NNumero)
        Me.Controls.Add(Me.BImprimir)
        Me.Controls.Add(Me.BCerrar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDespojosLotes"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Etiquetas de lotes de despojos"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents LLLote As System.Windows.Forms.Label
    Friend WithEvents TLote As System.Windows.Forms.TextBox
    Friend WithEvents LLArticulo As System.Windows.Forms.Label
    Friend WithEvents BArticulo As System.Windows.Forms.Button
    Friend WithEvents LLEtiqueta As System.Windows.Forms.Label
    Friend WithEvents BEtiqueta As System.Windows.Forms.Button
    Friend WithEvents LLNumero As System.Windows.Forms.Label
    Friend WithEvents NNumero As System.Windows.Forms.NumericUpDown
    Friend WithEvents BImprimir As System.Windows.Forms.Button
    Friend WithEvents BCerrar As System.Windows.Forms.Button
End Class
