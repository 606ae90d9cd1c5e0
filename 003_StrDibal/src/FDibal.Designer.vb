<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FDibal
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.LPeso = New System.Windows.Forms.Label()
        Me.BSolicitar = New System.Windows.Forms.Button()
        Me.LRespuesta = New System.Windows.Forms.Label()
        Me.RaIniciar = New System.Windows.Forms.RadioButton()
        Me.RaDetener = New System.Windows.Forms.RadioButton()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.LInestable = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'LPeso
        '
        Me.LPeso.Font = New System.Drawing.Font("Arial", 72.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LPeso.ForeColor = System.Drawing.Color.Yellow
        Me.LPeso.Location = New System.Drawing.Point(182, 70)
        Me.LPeso.Name = "LPeso"
        Me.LPeso.Size = New System.Drawing.Size(500, 133)
        Me.LPeso.TabIndex = 0
        Me.LPeso.Text = "888.888"
        Me.LPeso.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BSolicitar
        '
        Me.BSolicitar.Location = New System.Drawing.Point(12, 116)
        Me.BSolicitar.Name = "BSolicitar"
        Me.BSolicitar.Size = New System.Drawing.Size(106, 40)
        Me.BSolicitar.TabIndex = 1
        Me.BSolicitar.Text = "Solicitar peso"
        Me.BSolicitar.UseVisualStyleBackColor = True
        '
        'LRespuesta
        '
        Me.LRespuesta.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LRespuesta.ForeColor = System.Drawing.Color.Red
        Me.LRespuesta.Location = New System.Drawing.Point(236, 9)
        Me.LRespuesta.Name = "LRespuesta"
        Me.LRespuesta.Size = New System.Drawing.Size(423, 19)
        Me.LRespuesta.TabIndex = 2
        Me.LRespuesta.Text = "Respuesta"
        Me.LRespuesta.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'RaIniciar
        '
        Me.RaIniciar.Appearance = System.Windows.Forms.Appearance.Button
        Me.RaIniciar.AutoSize = True
        Me.RaIniciar.Location = New System.Drawing.Point(12, 9)
        Me.RaIniciar.Name = "RaIniciar"
        Me.RaIniciar.Size = New System.Drawing.Size(45, 23)
        Me.RaIniciar.TabIndex = 3
        Me.RaIniciar.Text = "Iniciar"
        Me.RaIniciar.UseVisualStyleBackColor = True
        '
        'RaDetener
        '
        Me.RaDetener.Appearance = System.Windows.Forms.Appearance.Button
        Me.RaDetener.AutoSize = True
        Me.RaDetener.Checked = True
        Me.RaDetener.Location = New System.Drawing.Point(63, 9)
        Me.RaDetener.Name = "RaDetener"
        Me.RaDetener.Size = New System.Drawing.Size(55, 23)
        Me.RaDetener.TabIndex = 4
        Me.RaDetener.TabStop = True
        Me.RaDetener.Text = "Detener"
        Me.RaDetener.UseVisualStyleBackColor = True
        '
        'Timer1
        '
        '
        'LInestable
        '
        Me.LInestable.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LInestable.ForeColor = System.Drawing.Color.Lime
        Me.LInestable.Location = New System.Drawing.Point(306, 184)
        Me.LInestable.Name = "LInestable"
        Me.LInestable.Size = New System.Drawing.Size(192, 27)
        Me.LInestable.TabIndex = 5
        Me.LInestable.Text = "Inestable"
        Me.LInestable.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LInestable.Visible = False
        '
        'FDibal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(694, 234)
        Me.Controls.Add(Me.LInestable)
        Me.Controls.Add(Me.RaDetener)
        Me.Controls.Add(Me.RaIniciar)
        Me.Controls.Add(Me.LRespuesta)
        Me.Controls.Add(Me.BSolicitar)
        Me.Controls.Add(Me.LPeso)
        Me.Name = "FDibal"
        Me.Text = "DIBAL"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents LPeso As Label
    Friend WithEvents BSolicitar As Button
    Friend WithEvents LRespuesta As Label
    Friend WithEvents RaIniciar As RadioButton
    Friend WithEvents RaDetener As RadioButton
    Friend WithEvents Timer1 As Timer
    Friend WithEvents LInestable As Label
End Class
