<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FEmailFolder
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
        Me.components = New System.ComponentModel.Container()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TCarpeta = New System.Windows.Forms.TextBox()
        Me.BCarpeta = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TServidor = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TDe = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TPara = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TAsunto = New System.Windows.Forms.TextBox()
        Me.ChAutomatico = New System.Windows.Forms.CheckBox()
        Me.BEnviar = New System.Windows.Forms.Button()
        Me.LLog = New System.Windows.Forms.ListBox()
        Me.TimerEnvio = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(70, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Carpeta"
        '
        'TCarpeta
        '
        Me.TCarpeta.Location = New System.Drawing.Point(100, 12)
        Me.TCarpeta.Name = "TCarpeta"
        Me.TCarpeta.Size = New System.Drawing.Size(330, 20)
        Me.TCarpeta.TabIndex = 1
        '
        'BCarpeta
        '
        Me.BCarpeta.Location = New System.Drawing.Point(436, 10)
        Me.BCarpeta.Name = "BCarpeta"
        Me.BCarpeta.Size = New System.Drawing.Size(30, 23)
        Me.BCarpeta.TabIndex = 2
        Me.BCarpeta.Text = "..."
        Me.BCarpeta.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 41)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(70, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Servidor SMTP"
        '
        'TServidor
        '
        Me.TServidor.Location = New System.Drawing.Point(100, 38)
        Me.TServidor.Name = "TServidor"
        Me.TServidor.Size = New System.Drawing.Size(200, 20)
        Me.TServidor.TabIndex = 4
        Me.TServidor.Text = "localhost"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 67)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(70, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "De"
        '
        'TDe
        '
        Me.TDe.Location = New System.Drawing.Point(100, 64)
        Me.TDe.Name = "TDe"
        Me.TDe.Size = New System.Drawing.Size(366, 20)
        Me.TDe.TabIndex = 6
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 93)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(70, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Para"
        '
        'TPara
        '
        Me.TPara.Location = New System.Drawing.Point(100, 90)
        Me.TPara.Name = "TPara"
        Me.TPara.Size = New System.Drawing.Size(366, 20)
        Me.TPara.TabIndex = 8
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 119)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(70, 13)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Asunto"
        '
        'TAsunto
        '
        Me.TAsunto.Location = New System.Drawing.Point(100, 116)
        Me.TAsunto.Name = "TAsunto"
        Me.TAsunto.Size = New System.Drawing.Size(366, 20)
        Me.TAsunto.TabIndex = 10
        '
        'ChAutomatico
        '
        Me.ChAutomatico.AutoSize = True
        Me.ChAutomatico.Location = New System.Drawing.Point(100, 144)
        Me.ChAutomatico.Name = "ChAutomatico"
        Me.ChAutomatico.Size = New System.Drawing.Size(200, 17)
        Me.ChAutomatico.TabIndex = 11
        Me.ChAutomatico.Text = "Enviar cada minuto"
        Me.ChAutomatico.UseVisualStyleBackColor = True
        '
        'BEnviar
        '
        Me.BEnviar.Location = New System.Drawing.Point(391, 140)
        Me.BEnviar.Name = "BEnviar"
        Me.BEnviar.Size = New System.Drawing.Size(75, 25)
        Me.BEnviar.TabIndex = 12
        Me.BEnviar.Text = "Enviar"
        Me.BEnviar.UseVisualStyleBackColor = True
        '
        'LLog
        '
        Me.LLog.Location = New System.Drawing.Point(12, 172)
        Me.LLog.Name = "LLog"
        Me.LLog.Size = New System.Drawing.Size(454, 186)
        Me.LLog.TabIndex = 13
        '
        'TimerEnvio
        '
        Me.TimerEnvio.Interval = 60000
        '
        'FEmailFolder
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(478, 370)
        Me.Controls.Add(Me.LLog)
        Me.Controls.Add(Me.BEnviar)
        Me.Controls.Add(Me.ChAutomatico)
        Me.Controls.Add(Me.TAsunto)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TPara)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TDe)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TServidor)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.BCarpeta)
        Me.Controls.Add(Me.TCarpeta)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "FEmailFolder"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Envío automático de emails"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TCarpeta As System.Windows.Forms.TextBox
    Friend WithEvents BCarpeta As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TServidor As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TDe As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TPara As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TAsunto As System.Windows.Forms.TextBox
    Friend WithEvents ChAutomatico As System.Windows.Forms.CheckBox
    Friend WithEvents BEnviar As System.Windows.Forms.Button
    Friend WithEvents LLog As System.Windows.Forms.ListBox
    Friend WithEvents TimerEnvio As System.Windows.Forms.Timer
End Class
