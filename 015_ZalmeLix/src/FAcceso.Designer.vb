<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FAcceso
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.LProgramaT = New System.Windows.Forms.Label()
        Me.LPrograma = New System.Windows.Forms.Label()
        Me.LEquipoT = New System.Windows.Forms.Label()
        Me.LEquipo = New System.Windows.Forms.Label()
        Me.LProductoT = New System.Windows.Forms.Label()
        Me.LProducto = New System.Windows.Forms.Label()
        Me.LLicencias = New System.Windows.Forms.Label()
        Me.BComprobar = New System.Windows.Forms.Button()
        Me.BCerrar = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.LProgramaT.Location = New System.Drawing.Point(12, 15)
        Me.LProgramaT.Size = New System.Drawing.Size(90, 20)
        Me.LProgramaT.Text = "Programa"
        Me.LPrograma.Location = New System.Drawing.Point(108, 15)
        Me.LPrograma.Name = "LPrograma"
        Me.LPrograma.Size = New System.Drawing.Size(260, 20)
        Me.LEquipoT.Location = New System.Drawing.Point(12, 40)
        Me.LEquipoT.Size = New System.Drawing.Size(90, 20)
        Me.LEquipoT.Text = "Equipo"
        Me.LEquipo.Location = New System.Drawing.Point(108, 40)
        Me.LEquipo.Name = "LEquipo"
        Me.LEquipo.Size = New System.Drawing.Size(260, 20)
        Me.LProductoT.Location = New System.Drawing.Point(12, 65)
        Me.LProductoT.Size = New System.Drawing.Size(90, 20)
        Me.LProductoT.Text = "Producto"
        Me.LProducto.Font = New System.Drawing.Font(Me.Font, System.Drawing.FontStyle.Bold)
        Me.LProducto.Location = New System.Drawing.Point(108, 65)
        Me.LProducto.Name = "LProducto"
        Me.LProducto.Size = New System.Drawing.Size(260, 20)
        Me.LLicencias.Location = New System.Drawing.Point(12, 90)
        Me.LLicencias.Name = "LLicencias"
        Me.LLicencias.Size = New System.Drawing.Size(356, 36)
        Me.BComprobar.Location = New System.Drawing.Point(172, 135)
        Me.BComprobar.Name = "BComprobar"
        Me.BComprobar.Size = New System.Drawing.Size(110, 26)
        Me.BComprobar.Text = "Comprobar"
        Me.BCerrar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BCerrar.Location = New System.Drawing.Point(288, 135)
        Me.BCerrar.Name = "BCerrar"
        Me.BCerrar.Size = New System.Drawing.Size(80, 26)
        Me.BCerrar.Text = "Cerrar"
        Me.CancelButton = Me.BCerrar
        Me.ClientSize = New System.Drawing.Size(380, 172)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.LProgramaT, Me.LPrograma, Me.LEquipoT, Me.LEquipo, Me.LProductoT, Me.LProducto, Me.LLicencias, Me.BComprobar, Me.BCerrar})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FAcceso"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Gestor de licencias"
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents LProgramaT As System.Windows.Forms.Label
    Friend WithEvents LPrograma As System.Windows.Forms.Label
    Friend WithEvents LEquipoT As System.Windows.Forms.Label
    Friend WithEvents LEquipo As System.Windows.Forms.Label
    Friend WithEvents LProductoT As System.Windows.Forms.Label
    Friend WithEvents LProducto As System.Windows.Forms.Label
    Friend WithEvents LLicencias As System.Windows.Forms.Label
    Friend WithEvents BComprobar As System.Windows.Forms.Button
    Friend WithEvents BCerrar As System.Windows.Forms.Button
End Class
