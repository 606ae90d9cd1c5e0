<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FVias
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.BEnviar = New System.Windows.Forms.Button()
        Me.TVia = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.LVia7 = New System.Windows.Forms.Label()
        Me.LVia6 = New System.Windows.Forms.Label()
        Me.LVia5 = New System.Windows.Forms.Label()
        Me.LVia4 = New System.Windows.Forms.Label()
        Me.LVia3 = New System.Windows.Forms.Label()
        Me.LVia2 = New System.Windows.Forms.Label()
        Me.LVia1 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.LVia14 = New System.Windows.Forms.Label()
        Me.LVia13 = New System.Windows.Forms.Label()
        Me.LVia12 = New System.Windows.Forms.Label()
        Me.LVia11 = New System.Windows.Forms.Label()
        Me.LVia10 = New System.Windows.Forms.Label()
        Me.LVia9 = New System.Windows.Forms.Label()
        Me.LVia8 = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.LLectura = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.BEnviar)
        Me.GroupBox1.Controls.Add(Me.TVia)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(12, 48)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(392, 75)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Vía destino"
        '
        'BEnviar
        '
        Me.BEnviar.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BEnviar.Location = New System.Drawing.Point(228, 23)
        Me.BEnviar.Name = "BEnviar"
        Me.BEnviar.Size = New System.Drawing.Size(148, 40)
        Me.BEnviar.TabIndex = 1
        Me.BEnviar.Text = "Enviar"
        Me.BEnviar.UseVisualStyleBackColor = True
        '
        'TVia
        '
        Me.TVia.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TVia.Location = New System.Drawing.Point(18, 25)
        Me.TVia.Name = "TVia"
        Me.TVia.Size = New System.Drawing.Size(148, 38)
        Me.TVia.TabIndex = 0
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.LVia7)
        Me.GroupBox2.Controls.Add(Me.LVia6)
        Me.GroupBox2.Controls.Add(Me.LVia5)
        Me.GroupBox2.Controls.Add(Me.LVia4)
        Me.GroupBox2.Controls.Add(Me.LVia3)
        Me.GroupBox2.Controls.Add(Me.LVia2)
        Me.GroupBox2.Controls.Add(Me.LVia1)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(12, 129)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(192, 454)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Cámara 1"
        '
        'LVia7
        '
        Me.LVia7.BackColor = System.Drawing.Color.Lime
        Me.LVia7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LVia7.Location = New System.Drawing.Point(18, 388)
        Me.LVia7.Name = "LVia7"
        Me.LVia7.Size = New System.Drawing.Size(148, 51)
        Me.LVia7.TabIndex = 6
        Me.LVia7.Text = "Vía 7"
        Me.LVia7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LVia6
        '
        Me.LVia6.BackColor = System.Drawing.Color.Lime
        Me.LVia6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LVia6.Location = New System.Drawing.Point(18, 327)
        Me.LVia6.Name = "LVia6"
        Me.LVia6.Size = New System.Drawing.Size(148, 51)
        Me.LVia6.TabIndex = 5
        Me.LVia6.Text = "Vía 6"
        Me.LVia6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LVia5
        '
        Me.LVia5.BackColor = System.Drawing.Color.Lime
        Me.LVia5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LVia5.Location = New System.Drawing.Point(18, 266)
        Me.LVia5.Name = "LVia5"
        Me.LVia5.Size = New System.Drawing.Size(148, 51)
        Me.LVia5.TabIndex = 4
        Me.LVia5.Text = "Vía 5"
        Me.LVia5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LVia4
        '
        Me.LVia4.BackColor = System.Drawing.Color.Lime
        Me.LVia4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LVia4.Location = New System.Drawing.Point(18, 205)
        Me.LVia4.Name = "LVia4"
        Me.LVia4.Size = New System.Drawing.Size(148, 51)
        Me.LVia4.TabIndex = 3
        Me.LVia4.Text = "Vía 4"
        Me.LVia4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LVia3
        '
        Me.LVia3.BackColor = System.Drawing.Color.Lime
        Me.LVia3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LVia3.Location = New System.Drawing.Point(18, 144)
        Me.LVia3.Name = "LVia3"
        Me.LVia3.Size = New System.Drawing.Size(148, 51)
        Me.LVia3.TabIndex = 2
        Me.LVia3.Text = "Vía 3"
        Me.LVia3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LVia2
        '
        Me.LVia2.BackColor = System.Drawing.Color.Lime
        Me.LVia2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LVia2.Location = New System.Drawing.Point(18, 84)
        Me.LVia2.Name = "LVia2"
        Me.LVia2.Size = New System.Drawing.Size(148, 51)
        Me.LVia2.TabIndex = 1
        Me.LVia2.Text = "Vía 2"
        Me.LVia2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LVia1
        '
        Me.LVia1.BackColor = System.Drawing.Color.Lime
        Me.LVia1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LVia1.Location = New System.Drawing.Point(18, 24)
        Me.LVia1.Name = "LVia1"
        Me.LVia1.Size = New System.Drawing.Size(148, 51)
        Me.LVia1.TabIndex = 0
        Me.LVia1.Text = "Vía 1"
        Me.LVia1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.LVia14)
        Me.GroupBox3.Controls.Add(Me.LVia13)
        Me.GroupBox3.Controls.Add(Me.LVia12)
        Me.GroupBox3.Controls.Add(Me.LVia11)
        Me.GroupBox3.Controls.Add(Me.LVia10)
        Me.GroupBox3.Controls.Add(Me.LVia9)
        Me.GroupBox3.Controls.Add(Me.LVia8)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(222, 129)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(182, 454)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Cámara 2"
        '
        'LVia14
        '
        Me.LVia14.BackColor = System.Drawing.Color.Lime
        Me.LVia14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LVia14.Location = New System.Drawing.Point(18, 388)
        Me.LVia14.Name = "LVia14"
        Me.LVia14.Size = New System.Drawing.Size(148, 51)
        Me.LVia14.TabIndex = 6
        Me.LVia14.Text = "Vía 14"
        Me.LVia14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LVia13
        '
        Me.LVia13.BackColor = System.Drawing.Color.Lime
        Me.LVia13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LVia13.Location = New System.Drawing.Point(18, 327)
        Me.LVia13.Name = "LVia13"
        Me.LVia13.Size = New System.Drawing.Size(148, 51)
        Me.LVia13.TabIndex = 5
        Me.LVia13.Text = "Vía 13"
        Me.LVia13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LVia12
        '
        Me.LVia12.BackColor = System.Drawing.Color.Lime
        Me.LVia12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LVia12.Location = New System.Drawing.Point(18, 266)
        Me.LVia12.Name = "LVia12"
        Me.LVia12.Size = New System.Drawing.Size(148, 51)
        Me.LVia12.TabIndex = 4
        Me.LVia12.Text = "Vía 12"
        Me.LVia12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LVia11
        '
        Me.LVia11.BackColor = System.Drawing.Color.Lime
        Me.LVia11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LVia11.Location = New System.Drawing.Point(18, 205)
        Me.LVia11.Name = "LVia11"
        Me.LVia11.Size = New System.Drawing.Size(148, 51)
        Me.LVia11.TabIndex = 3
        Me.LVia11.Text = "Vía 11"
        Me.LVia11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LVia10
        '
        Me.LVia10.BackColor = System.Drawing.Color.Lime
        Me.LVia10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LVia10.Location = New System.Drawing.Point(18, 144)
        Me.LVia10.Name = "LVia10"
        Me.LVia10.Size = New System.Drawing.Size(148, 51)
        Me.LVia10.TabIndex = 2
        Me.LVia10.Text = "Vía 10"
        Me.LVia10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LVia9
        '
        Me.LVia9.BackColor = System.Drawing.Color.Lime
        Me.LVia9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LVia9.Location = New System.Drawing.Point(18, 84)
        Me.LVia9.Name = "LVia9"
        Me.LVia9.Size = New System.Drawing.Size(148, 51)
        Me.LVia9.TabIndex = 1
        Me.LVia9.Text = "Vía 9"
        Me.LVia9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LVia8
        '
        Me.LVia8.BackColor = System.Drawing.Color.Lime
        Me.LVia8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LVia8.Location = New System.Drawing.Point(18, 24)
        Me.LVia8.Name = "LVia8"
        Me.LVia8.Size = New System.Drawing.Size(148, 51)
        Me.LVia8.TabIndex = 0
        Me.LVia8.Text = "Vía 8"
        Me.LVia8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'LLectura
        '
        Me.LLectura.Image = Global.StrModbusTcp.My.Resources.Resources.Led2
        Me.LLectura.Location = New System.Drawing.Point(270, 9)
        Me.LLectura.Name = "LLectura"
        Me.LLectura.Size = New System.Drawing.Size(18, 23)
        Me.LLectura.TabIndex = 3
        '
        'FVias
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(416, 595)
        Me.Controls.Add(Me.LLectura)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "FVias"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Vías"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents BEnviar As System.Windows.Forms.Button
    Friend WithEvents TVia As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents LVia7 As System.Windows.Forms.Label
    Friend WithEvents LVia6 As System.Windows.Forms.Label
    Friend WithEvents LVia5 As System.Windows.Forms.Label
    Friend WithEvents LVia4 As System.Windows.Forms.Label
    Friend WithEvents LVia3 As System.Windows.Forms.Label
    Friend WithEvents LVia2 As System.Windows.Forms.Label
    Friend WithEvents LVia1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents LVia14 As System.Windows.Forms.Label
    Friend WithEvents LVia13 As System.Windows.Forms.Label
    Friend WithEvents LVia12 As System.Windows.Forms.Label
    Friend WithEvents LVia11 As System.Windows.Forms.Label
    Friend WithEvents LVia10 As System.Windows.Forms.Label
    Friend WithEvents LVia9 As System.Windows.Forms.Label
    Friend WithEvents LVia8 As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents LLectura As System.Windows.Forms.Label
End Class
