<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FCompara
    Inherits System.Windows.Forms.Form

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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.BConexionA = New System.Windows.Forms.Button()
        Me.LConexionA = New System.Windows.Forms.Label()
        Me.BConexionB = New System.Windows.Forms.Button()
        Me.LConexionB = New System.Windows.Forms.Label()
        Me.ChAnadirColumnas = New System.Windows.Forms.CheckBox()
        Me.BComparar = New System.Windows.Forms.Button()
        Me.TResultado = New System.Windows.Forms.TextBox()
        Me.BCerrar = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'BConexionA
        '
        Me.BConexionA.Location = New System.Drawing.Point(12, 12)
        Me.BConexionA.Name = "BConexionA"
        Me.BConexionA.Size = New System.Drawing.Size(110, 25)
        Me.BConexionA.TabIndex = 0
        Me.BConexionA.Text = "Base de datos A"
        Me.BConexionA.UseVisualStyleBackColor = True
        '
        'LConexionA
        '
        Me.LConexionA.Location = New System.Drawing.Point(128, 18)
        Me.LConexionA.Name = "LConexionA"
        Me.LConexionA.Size = New System.Drawing.Size(440, 19)
        Me.LConexionA.TabIndex = 1
        '
        'BConexionB
        '
        Me.BConexionB.Location = New System.Drawing.Point(12, 43)
        Me.BConexionB.Name = "BConexionB"
        Me.BConexionB.Size = New System.Drawing.Size(110, 25)
        Me.BConexionB.TabIndex = 2
        Me.BConexionB.Text = "Base de datos B"
        Me.BConexionB.UseVisualStyleBackColor = True
        '
        'LConexionB
        '
        Me.LConexionB.Location = New System.Drawing.Point(128, 49)
        Me.LConexionB.Name = "LConexionB"
        Me.LConexionB.Size = New System.Drawing.Size(440, 19)
        Me.LConexionB.TabIndex = 3
        '
        'ChAnadirColumnas
        '
        Me.ChAnadirColumnas.AutoSize = True
        Me.ChAnadirColumnas.Location = New System.Drawing.Point(12, 79)
        Me.ChAnadirColumnas.Name = "ChAnadirColumnas"
        Me.ChAnadirColumnas.Size = New System.Drawing.Size(233, 17)
        Me.ChAnadirColumnas.TabIndex = 4
        Me.ChAnadirColumnas.Text = "Añadir en B las columnas que le faltan"
        Me.ChAnadirColumnas.UseVisualStyleBackColor = True
        '
        'BComparar
        '
        Me.BComparar.Location = New System.Drawing.Point(468, 75)
        Me.BComparar.Name = "BComparar"
        Me.BComparar.Size = New System.Drawing.Size(100, 25)
        Me.BComparar.TabIndex = 5
        Me.BComparar.Text = "Comparar"
        Me.BComparar.UseVisualStyleBackColor = True
        '
        'TResultado
        '
        Me.TResultado.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TResultado.Location = New System.Drawing.Point(12, 106)
        Me.TResultado.Multiline = True
        Me.TResultado.Name = "TResultado"
        Me.TResultado.ReadOnly = True
        Me.TResultado.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TResultado.Size = New System.Drawing.Size(556, 300)
        Me.TResultado.TabIndex = 6
        Me.TResultado.WordWrap = False
        '
        'BCerrar
        '
        Me.BCerrar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BCerrar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BCerrar.Location = New System.Drawing.Point(493, 412)
        Me.BCerrar.Name = "BCerrar"
        Me.BCerrar.Size = New System.Drawing.Size(75, 25)
        Me.BCerrar.TabIndex = 7
        Me.BCerrar.Text = "Cerrar"
        Me.BCerrar.UseVisualStyleBackColor = True
        '
        'FCompara
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BCerrar
        Me.ClientSize = New System.Drawing.Size(580, 449)
        Me.Controls.Add(Me.BCerrar)
        Me.Controls.Add(Me.TResultado)
        Me.Controls.Add(Me.BComparar)
        Me.Controls.Add(Me.ChAnadirColumnas)
        Me.Controls.Add(Me.LConexionB)
        Me.Controls.Add(Me.BConexionB)
        Me.Controls.Add(Me.LConexionA)
        Me.Controls.Add(Me.BConexionA)
        Me.Name = "FCompara"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Comparar bases de datos"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents BConexionA As System.Windows.Forms.Button
    Friend WithEvents LConexionA As System.Windows.Forms.Label
    Friend WithEvents BConexionB As System.Windows.Forms.Button
    Friend WithEvents LConexionB As System.Windows.Forms.Label
    Friend WithEvents ChAnadirColumnas As System.Windows.Forms.CheckBox
    Friend WithEvents BComparar As System.Windows.Forms.Button
    Friend WithEvents TResultado As System.Windows.Forms.TextBox
    Friend WithEvents BCerrar As System.Windows.Forms.Button
End Class
