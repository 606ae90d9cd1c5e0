<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FCopiar
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Private components As System.ComponentModel.IContainer
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents CoOrigen As System.Windows.Forms.ComboBox
    Friend WithEvents CoDestino As System.Windows.Forms.ComboBox
    Friend WithEvents TCamposOrigen As System.Windows.Forms.TextBox
    Friend WithEvents TCamposDestino As System.Windows.Forms.TextBox
    Friend WithEvents TCondicion As System.Windows.Forms.TextBox
    Friend WithEvents BCamposOrigen As System.Windows.Forms.Button
    Friend WithEvents BCamposDestino As System.Windows.Forms.Button
    Friend WithEvents BCopiar As System.Windows.Forms.Button
    Friend WithEvents BCerrar As System.Windows.Forms.Button
    Friend WithEvents LResultado As System.Windows.Forms.Label

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.CoOrigen = New System.Windows.Forms.ComboBox()
        Me.CoDestino = New System.Windows.Forms.ComboBox()
        Me.TCamposOrigen = New System.Windows.Forms.TextBox()
        Me.TCamposDestino = New System.Windows.Forms.TextBox()
        Me.TCondicion = New System.Windows.Forms.TextBox()
        Me.BCamposOrigen = New System.Windows.Forms.Button()
        Me.BCamposDestino = New System.Windows.Forms.Button()
        Me.BCopiar = New System.Windows.Forms.Button()
        Me.BCerrar = New System.Windows.Forms.Button()
        Me.LResultado = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 12)
        Me.Label1.Size = New System.Drawing.Size(100, 20)
        Me.Label1.Text = "Tabla origen:"
        '
        'CoOrigen
        '
        Me.CoOrigen.Location = New System.Drawing.Point(112, 10)
        Me.CoOrigen.Name = "CoOrigen"
        Me.CoOrigen.Size = New System.Drawing.Size(300, 21)
        Me.CoOrigen.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 40)
        Me.Label2.Size = New System.Drawing.Size(100, 20)
        Me.Label2.Text = "Campos origen:"
        '
        'TCamposOrigen
        '
        Me.TCamposOrigen.Location = New System.Drawing.Point(112, 38)
        Me.TCamposOrigen.Name = "TCamposOrigen"
        Me.TCamposOrigen.Size = New System.Drawing.Size(300, 20)
        Me.TCamposOrigen.TabIndex = 1
        '
        'BCamposOrigen
        '
        Me.BCamposOrigen.Location = New System.Drawing.Point(416, 37)
        Me.BCamposOrigen.Name = "BCamposOrigen"
        Me.BCamposOrigen.Size = New System.Drawing.Size(28, 22)
        Me.BCamposOrigen.TabIndex = 2
        Me.BCamposOrigen.Text = "..."
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(8, 76)
        Me.Label3.Size = New System.Drawing.Size(100, 20)
        Me.Label3.Text = "Tabla destino:"
        '
        'CoDestino
        '
        Me.CoDestino.Location = New System.Drawing.Point(112, 74)
        Me.CoDestino.Name = "CoDestino"
        Me.CoDestino.Size = New System.Drawing.Size(300, 21)
        Me.CoDestino.TabIndex = 3
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(8, 104)
        Me.Label4.Size = New System.Drawing.Size(100, 20)
        Me.Label4.Text = "Campos destino:"
        '
        'TCamposDestino
        '
        Me.TCamposDestino.Location = New System.Drawing.Point(112, 102)
        Me.TCamposDestino.Name = "TCamposDestino"
        Me.TCamposDestino.Size = New System.Drawing.Size(300, 20)
        Me.TCamposDestino.TabIndex = 4
        '
        'BCamposDestino
        '
        Me.BCamposDestino.Location = New System.Drawing.Point(416, 101)
        Me.BCamposDestino.Name = "BCamposDestino"
        Me.BCamposDestino.Size = New System.Drawing.Size(28, 22)
        Me.BCamposDestino.TabIndex = 5
        Me.BCamposDestino.Text = "..."
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(8, 140)
        Me.Label5.Size = New System.Drawing.Size(100, 20)
        Me.Label5.Text = "Condición:"
        '
        'TCondicion
        '
        Me.TCondicion.Location = New System.Drawing.Point(112, 138)
        Me.TCondicion.Name = "TCondicion"
        Me.TCondicion.Size = New System.Drawing.Size(332, 20)
        Me.TCondicion.TabIndex = 6
        '
        'LResultado
        '
        Me.LResultado.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LResultado.Location = New System.Drawing.Point(8, 172)
        Me.LResultado.Name = "LResultado"
        Me.LResultado.Size = New System.Drawing.Size(436, 22)
        '
        'BCopiar
        '
        Me.BCopiar.Location = New System.Drawing.Point(288, 204)
        Me.BCopiar.Name = "BCopiar"
        Me.BCopiar.Size = New System.Drawing.Size(75, 25)
        Me.BCopiar.TabIndex = 7
        Me.BCopiar.Text = "Copiar"
        '
        'BCerrar
        '
        Me.BCerrar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BCerrar.Location = New System.Drawing.Point(369, 204)
        Me.BCerrar.Name = "BCerrar"
        Me.BCerrar.Size = New System.Drawing.Size(75, 25)
        Me.BCerrar.TabIndex = 8
        Me.BCerrar.Text = "Cerrar"
        '
        'FCopiar
        '
        Me.CancelButton = Me.BCerrar
        Me.ClientSize = New System.Drawing.Size(452, 237)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label1, Me.CoOrigen, Me.Label2, Me.TCamposOrigen, Me.BCamposOrigen, Me.Label3, Me.CoDestino,
                             Me.Label4, Me.TCamposDestino, Me.BCamposDestino, Me.Label5, Me.TCondicion, Me.LResultado, Me.BCopiar, Me.BCerrar})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FCopiar"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Copiar registros indicando campos"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
