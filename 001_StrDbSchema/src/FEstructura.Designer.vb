<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FEstructura
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Private components As System.ComponentModel.IContainer
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents TSB_Guardar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Cerrar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TTexto As System.Windows.Forms.TextBox

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.TSB_Guardar = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Cerrar = New System.Windows.Forms.ToolStripButton()
        Me.TTexto = New System.Windows.Forms.TextBox()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_Guardar, Me.TSB_Cerrar})
        Me.ToolStrip1.Name = "ToolStrip1"
        '
        'TSB_Guardar
        '
        Me.TSB_Guardar.Name = "TSB_Guardar"
        Me.TSB_Guardar.Text = "Guardar archivo"
        '
        'TSB_Cerrar
        '
        Me.TSB_Cerrar.Name = "TSB_Cerrar"
        Me.TSB_Cerrar.Text = "&Cerrar"
        '
        'TTexto
        '
        Me.TTexto.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TTexto.Font = New System.Drawing.Font("Courier New", 9.0!)
        Me.TTexto.Multiline = True
        Me.TTexto.Name = "TTexto"
        Me.TTexto.ReadOnly = True
        Me.TTexto.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TTexto.WordWrap = False
        '
        'FEstructura
        '
        Me.ClientSize = New System.Drawing.Size(640, 480)
        Me.Controls.Add(Me.TTexto)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Name = "FEstructura"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Estructura de la base de datos"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
