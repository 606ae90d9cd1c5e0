<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmOpExpedicionPorId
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
        Me.LPedido = New System.Windows.Forms.Label()
        Me.LLId = New System.Windows.Forms.Label()
        Me.TId = New System.Windows.Forms.TextBox()
        Me.LInfo = New System.Windows.Forms.Label()
        Me.LV = New System.Windows.Forms.ListView()
        Me.ColId = New System.Windows.Forms.ColumnHeader()
        Me.ColArticulo = New System.Windows.Forms.ColumnHeader()
        Me.ColUds = New System.Windows.Forms.ColumnHeader()
        Me.ColKg = New System.Windows.Forms.ColumnHeader()
        Me.LTotales = New System.Windows.Forms.Label()
        Me.BCerrar = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'LPedido
        '
        Me.LPedido.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.LPedido.Location = New System.Drawing.Point(12, 9)
        Me.LPedido.Name = "LPedido"
        Me.LPedido.Size = New System.Drawing.Size(560, 24)
        '
        'LLId
        '
        Me.LLId.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Bold)
        Me.LLId.Location = New System.Drawing.Point(12, 44)
        Me.LLId.Name = "LLId"
        Me.LLId.Size = New System.Drawing.Size(40, 28)
        Me.LLId.Text = "ID"
        '
        'TId
        '
        Me.TId.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Bold)
        Me.TId.Location = New System.Drawing.Point(56, 41)
        Me.TId.Name = "TId"
        Me.TId.Size = New System.Drawing.Size(300, 30)
        '
        'LInfo
        '
        Me.LInfo.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.LInfo.Location = New System.Drawing.Point(12, 80)
        Me.LInfo.Name = "LInfo"
        Me.LInfo.Size = New System.Drawing.Size(560, 40)
        '
        'LV
        '
        Me.LV.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColId, Me.ColArticulo, Me.ColUds, Me.ColKg})
        Me.LV.FullRowSelect = True
        Me.LV.Location = New System.Drawing.Point(12, 124)
        Me.LV.Name = "LV"
        Me.LV.Size = New System.Drawing.Size(560, 240)
        Me.LV.View = System.Windows.Forms.View.Details
        Me.ColId.Text = "ID"
        Me.ColId.Width = 170
        Me.ColArticulo.Text = "Artículo"
        Me.ColArticulo.Width = 200
        Me.ColUds.Text = "Uds"
        Me.ColUds.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColKg.Text = "Kg"
        Me.ColKg.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColKg.Width = 90
        '
        'LTotales
        '
        Me.LTotales.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold)
        Me.LTotales.Location = New System.Drawing.Point(12, 372)
        Me.LTotales.Name = "LTotales"
        Me.LTotales.Size = New System.Drawing.Size(400, 24)
        '
        'BCerrar
        '
        Me.BCerrar.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BCerrar.Location = New System.Drawing.Point(432, 368)
        Me.BCerrar.Name = "BCerrar"
        Me.BCerrar.Size = New System.Drawing.Size(140, 32)
        Me.BCerrar.Text = "(F11) Cerrar"
        '
        'FrmOpExpedicionPorId
        '
        Me.CancelButton = Me.BCerrar
        Me.ClientSize = New System.Drawing.Size(584, 410)
        Me.Controls.Add(Me.LPedido)
        Me.Controls.Add(Me.LLId)
        Me.Controls.Add(Me.TId)
        Me.Controls.Add(Me.LInfo)
        Me.Controls.Add(Me.LV)
        Me.Controls.Add(Me.LTotales)
        Me.Controls.Add(Me.BCerrar)
        Me.KeyPreview = True
        Me.Name = "FrmOpExpedicionPorId"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Expedición por ID"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents LPedido As System.Windows.Forms.Label
    Friend WithEvents LLId As System.Windows.Forms.Label
    Friend WithEvents TId As System.Windows.Forms.TextBox
    Friend WithEvents LInfo As System.Windows.Forms.Label
    Friend WithEvents LV As System.Windows.Forms.ListView
    Friend WithEvents ColId As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColArticulo As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColUds As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColKg As System.Windows.Forms.ColumnHeader
    Friend WithEvents LTotales As System.Windows.Forms.Label
    Friend WithEvents BCerrar As System.Windows.Forms.Button
End Class
