<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FTraspasarTablas
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Private components As System.ComponentModel.IContainer
    Friend WithEvents BDestino As System.Windows.Forms.Button
    Friend WithEvents LDestino As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LTablas As System.Windows.Forms.CheckedListBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TCondicion As System.Windows.Forms.TextBox
    Friend WithEvents ChkBorrarDestino As System.Windows.Forms.CheckBox
    Friend WithEvents LLog As System.Windows.Forms.ListBox
    Friend WithEvents BTraspasar As System.Windows.Forms.Button
    Friend WithEvents BCerrar As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.BDestino = New System.Windows.Forms.Button()
        Me.LDestino = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LTablas = New System.Windows.Forms.CheckedListBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TCondicion = New System.Windows.Forms.TextBox()
        Me.ChkBorrarDestino = New System.Windows.Forms.CheckBox()
        Me.LLog = New System.Windows.Forms.ListBox()
        Me.BTraspasar = New System.Windows.Forms.Button()
        Me.BCerrar = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'BDestino
        '
        Me.BDestino.Location = New System.Drawing.Point(8, 8)
        Me.BDestino.Name = "BDestino"
        Me.BDestino.Size = New System.Drawing.Size(130, 24)
        Me.BDestino.TabIndex = 0
        Me.BDestino.Text = "Conexión destino..."
        '
        'LDestino
        '
        Me.LDestino.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LDestino.Location = New System.Drawing.Point(144, 8)
        Me.LDestino.Name = "LDestino"
        Me.LDestino.Size = New System.Drawing.Size(400, 24)
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 40)
        Me.Label1.Size = New System.Drawing.Size(260, 18)
        Me.Label1.Text = "Tablas (del mismo nombre en destino):"
        '
        'LTablas
        '
        Me.LTablas.CheckOnClick = True
        Me.LTablas.Location = New System.Drawing.Point(8, 60)
        Me.LTablas.Name = "LTablas"
        Me.LTablas.Size = New System.Drawing.Size(260, 244)
        Me.LTablas.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(280, 40)
        Me.Label2.Size = New System.Drawing.Size(264, 18)
        Me.Label2.Text = "Condición (opcional):"
        '
        'TCondicion
        '
        Me.TCondicion.Location = New System.Drawing.Point(280, 60)
        Me.TCondicion.Name = "TCondicion"
        Me.TCondicion.Size = New System.Drawing.Size(264, 20)
        Me.TCondicion.TabIndex = 2
        '
        'ChkBorrarDestino
        '
        Me.ChkBorrarDestino.Location = New System.Drawing.Point(280, 88)
        Me.ChkBorrarDestino.Name = "ChkBorrarDestino"
        Me.ChkBorrarDestino.Size = New System.Drawing.Size(264, 20)
        Me.ChkBorrarDestino.TabIndex = 3
        Me.ChkBorrarDestino.Text = "Vaciar antes las tablas destino"
        '
        'LLog
        '
        Me.LLog.Location = New System.Drawing.Point(280, 116)
        Me.LLog.Name = "LLog"
        Me.LLog.Size = New System.Drawing.Size(264, 186)
        Me.LLog.TabIndex = 4
        '
        'BTraspasar
        '
        Me.BTraspasar.Location = New System.Drawing.Point(388, 312)
        Me.BTraspasar.Name = "BTraspasar"
        Me.BTraspasar.Size = New System.Drawing.Size(75, 25)
        Me.BTraspasar.TabIndex = 5
        Me.BTraspasar.Text = "Traspasar"
        '
        'BCerrar
        '
        Me.BCerrar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BCerrar.Location = New System.Drawing.Point(469, 312)
        Me.BCerrar.Name = "BCerrar"
        Me.BCerrar.Size = New System.Drawing.Size(75, 25)
        Me.BCerrar.TabIndex = 6
        Me.BCerrar.Text = "Cerrar"
        '
        'FTraspasarTablas
        '
        Me.CancelButton = Me.BCerrar
        Me.ClientSize = New System.Drawing.Size(552, 345)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.BDestino, Me.LDestino, Me.Label1, Me.LTablas, Me.Label2, Me.TCondicion, Me.ChkBorrarDestino, Me.LLog, Me.BTraspasar, Me.BCerrar})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FTraspasarTablas"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Traspasar datos entre tablas iguales"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
