<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FVisualizarProceso
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents LInfo As System.Windows.Forms.Label

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.LInfo = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'LInfo
        '
        Me.LInfo.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LInfo.BackColor = System.Drawing.Color.White
        Me.LInfo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LInfo.Location = New System.Drawing.Point(12, 9)
        Me.LInfo.Name = "LInfo"
        Me.LInfo.Size = New System.Drawing.Size(293, 78)
        Me.LInfo.TabIndex = 1
        Me.LInfo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FVisualizarProceso
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.Silver
        Me.ClientSize = New System.Drawing.Size(317, 96)
        Me.Controls.Add(Me.LInfo)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FVisualizarProceso"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Str Generador de Archivos"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub

End Class
