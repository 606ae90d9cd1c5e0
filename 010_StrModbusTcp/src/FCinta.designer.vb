<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FCinta
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.BParar = New System.Windows.Forms.Button()
        Me.BArrancar = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.BFlejar = New System.Windows.Forms.Button()
        Me.NFlejes = New System.Windows.Forms.NumericUpDown()
        Me.LEstado = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.NFlejes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.BParar)
        Me.GroupBox1.Controls.Add(Me.BArrancar)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(392, 75)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Cinta"
        '
        'BArrancar
        '
        Me.BArrancar.Location = New System.Drawing.Point(18, 25)
        Me.BArrancar.Name = "BArrancar"
        Me.BArrancar.Size = New System.Drawing.Size(170, 40)
        Me.BArrancar.TabIndex = 0
        Me.BArrancar.Text = "Arrancar"
        Me.BArrancar.UseVisualStyleBackColor = True
        '
        'BParar
        '
        Me.BParar.Location = New System.Drawing.Point(206, 25)
        Me.BParar.Name = "BParar"
        Me.BParar.Size = New System.Drawing.Size(170, 40)
        Me.BParar.TabIndex = 1
        Me.BParar.Text = "Parar"
        Me.BParar.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.BFlejar)
        Me.GroupBox2.Controls.Add(Me.NFlejes)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(12, 93)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(392, 75)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Flejadora (flejes)"
        '
        'NFlejes
        '
        Me.NFlejes.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NFlejes.Location = New System.Drawing.Point(18, 25)
        Me.NFlejes.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.NFlejes.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NFlejes.Name = "NFlejes"
        Me.NFlejes.Size = New System.Drawing.Size(170, 38)
        Me.NFlejes.TabIndex = 0
        Me.NFlejes.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'BFlejar
        '
        Me.BFlejar.Location = New System.Drawing.Point(206, 25)
        Me.BFlejar.Name = "BFlejar"
        Me.BFlejar.Size = New System.Drawing.Size(170, 40)
        Me.BFlejar.TabIndex = 1
        Me.BFlejar.Text = "Flejar"
        Me.BFlejar.UseVisualStyleBackColor = True
        '
        'LEstado
        '
        Me.LEstado.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LEstado.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LEstado.Location = New System.Drawing.Point(12, 176)
        Me.LEstado.Name = "LEstado"
        Me.LEstado.Size = New System.Drawing.Size(392, 70)
        Me.LEstado.TabIndex = 2
        Me.LEstado.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FCinta
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(416, 258)
        Me.Controls.Add(Me.LEstado)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "FCinta"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cinta y flejadora"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.NFlejes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents BArrancar As System.Windows.Forms.Button
    Friend WithEvents BParar As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents NFlejes As System.Windows.Forms.NumericUpDown
    Friend WithEvents BFlejar As System.Windows.Forms.Button
    Friend WithEvents LEstado As System.Windows.Forms.Label
End Class
