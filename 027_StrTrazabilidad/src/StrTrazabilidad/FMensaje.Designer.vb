Namespace StrTrazabilidad
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FMensaje
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GrUsuarios = New System.Windows.Forms.GroupBox()
        Me.LLeido = New System.Windows.Forms.Label()
        Me.LLLeido = New System.Windows.Forms.Label()
        Me.BPara = New System.Windows.Forms.Button()
        Me.TPara = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.LDe = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.TSB_Enviar = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Cancelar = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Cerrar = New System.Windows.Forms.ToolStripButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TAsunto = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TSB_Responder = New System.Windows.Forms.ToolStripButton()
        Me.SplitC = New System.Windows.Forms.SplitContainer()
        Me.TCuerpo = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TRespuesta = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.TCC = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.GrUsuarios.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SplitC.Panel1.SuspendLayout()
        Me.SplitC.Panel2.SuspendLayout()
        Me.SplitC.SuspendLayout()
        Me.SuspendLayout()
        '
        'GrUsuarios
        '
        Me.GrUsuarios.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrUsuarios.Controls.Add(Me.Button1)
        Me.GrUsuarios.Controls.Add(Me.TCC)
        Me.GrUsuarios.Controls.Add(Me.Label7)
        Me.GrUsuarios.Controls.Add(Me.LLeido)
        Me.GrUsuarios.Controls.Add(Me.LLLeido)
        Me.GrUsuarios.Controls.Add(Me.BPara)
        Me.GrUsuarios.Controls.Add(Me.TPara)
        Me.GrUsuarios.Controls.Add(Me.Label3)
        Me.GrUsuarios.Controls.Add(Me.LDe)
        Me.GrUsuarios.Controls.Add(Me.Label1)
        Me.GrUsuarios.Location = New System.Drawing.Point(12, 38)
        Me.GrUsuarios.Name = "GrUsuarios"
        Me.GrUsuarios.Size = New System.Drawing.Size(649, 79)
        Me.GrUsuarios.TabIndex = 0
        Me.GrUsuarios.TabStop = False
        Me.GrUsuarios.Text = "Usuarios"
        '
        'LLeido
        '
        Me.LLeido.AutoSize = True
        Me.LLeido.Location = New System.Drawing.Point(366, 15)
        Me.LLeido.Name = "LLeido"
        Me.LLeido.Size = New System.Drawing.Size(23, 13)
        Me.LLeido.TabIndex = 4
        Me.LLeido.Text = "NO"
        '
        'LLLeido
        '
        Me.LLLeido.AutoSize = True
        Me.LLLeido.Location = New System.Drawing.Point(325, 15)
        Me.LLLeido.Name = "LLLeido"
        Me.LLLeido.Size = New System.Drawing.Size(35, 13)
        Me.LLLeido.TabIndex = 3
        Me.LLLeido.Text = "Leído"
        '
        'BPara
        '
        Me.BPara.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BPara.Location = New System.Drawing.Point(607, 28)
        Me.BPara.Name = "BPara"
        Me.BPara.Size = New System.Drawing.Size(33, 22)
        Me.BPara.TabIndex = 2
        Me.BPara.Text = "..."
        Me.BPara.UseVisualStyleBackColor = True
        '
        'TPara
        '
        Me.TPara.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TPara.Location = New System.Drawing.Point(58, 30)
        Me.TPara.Name = "TPara"
        Me.TPara.Size = New System.Drawing.Size(546, 20)
        Me.TPara.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 33)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(29, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Para"
        '
        'LDe
        '
        Me.LDe.AutoSize = True
        Me.LDe.Location = New System.Drawing.Point(55, 15)
        Me.LDe.Name = "LDe"
        Me.LDe.Size = New System.Drawing.Size(21, 13)
        Me.LDe.TabIndex = 1
        Me.LDe.Text = "De"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(13, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(21, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "De"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_Enviar, Me.TSB_Cancelar, Me.TSB_Responder, Me.TSB_Cerrar})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(673, 25)
        Me.ToolStrip1.TabIndex = 1
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'TSB_Enviar
        '
        Me.TSB_Enviar.Image = My.Resources.Imagenes.Mail_16
        Me.TSB_Enviar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Enviar.Name = "TSB_Enviar"
        Me.TSB_Enviar.Size = New System.Drawing.Size(80, 22)
        Me.TSB_Enviar.Text = "(F3) Enviar"
        '
        'TSB_Cancelar
        '
        Me.TSB_Cancelar.Image = My.Resources.Imagenes.Cancelar
        Me.TSB_Cancelar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Cancelar.Name = "TSB_Cancelar"
        Me.TSB_Cancelar.Size = New System.Drawing.Size(69, 22)
        Me.TSB_Cancelar.Text = "Cancelar"
        '
        'TSB_Cerrar
        '
        Me.TSB_Cerrar.Image = My.Resources.Imagenes.Cerrar16
        Me.TSB_Cerrar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Cerrar.Name = "TSB_Cerrar"
        Me.TSB_Cerrar.Size = New System.Drawing.Size(58, 22)
        Me.TSB_Cerrar.Text = "Cerrar"
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.SplitC)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.TAsunto)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 123)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(649, 332)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Mensaje"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(13, 52)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(47, 13)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "Mensaje"
        '
        'TAsunto
        '
        Me.TAsunto.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TAsunto.Location = New System.Drawing.Point(15, 29)
        Me.TAsunto.Name = "TAsunto"
        Me.TAsunto.Size = New System.Drawing.Size(625, 20)
        Me.TAsunto.TabIndex = 4
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 16)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 13)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Asunto"
        '
        'TSB_Responder
        '
        Me.TSB_Responder.Image = My.Resources.Imagenes.Mail_16
        Me.TSB_Responder.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Responder.Name = "TSB_Responder"
        Me.TSB_Responder.Size = New System.Drawing.Size(131, 22)
        Me.TSB_Responder.Text = "(F3) Enviar respuesta"
        '
        'SplitC
        '
        Me.SplitC.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitC.Location = New System.Drawing.Point(15, 68)
        Me.SplitC.Name = "SplitC"
        Me.SplitC.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitC.Panel1
        '
        Me.SplitC.Panel1.Controls.Add(Me.TCuerpo)
        '
        'SplitC.Panel2
        '
        Me.SplitC.Panel2.Controls.Add(Me.TRespuesta)
        Me.SplitC.Panel2.Controls.Add(Me.Label6)
        Me.SplitC.Size = New System.Drawing.Size(625, 258)
        Me.SplitC.SplitterDistance = 137
        Me.SplitC.TabIndex = 7
        '
        'TCuerpo
        '
        Me.TCuerpo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TCuerpo.Location = New System.Drawing.Point(0, 0)
        Me.TCuerpo.MaxLength = 0
        Me.TCuerpo.Multiline = True
        Me.TCuerpo.Name = "TCuerpo"
        Me.TCuerpo.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TCuerpo.Size = New System.Drawing.Size(625, 137)
        Me.TCuerpo.TabIndex = 7
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(-2, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(58, 13)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "Respuesta"
        '
        'TRespuesta
        '
        Me.TRespuesta.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TRespuesta.Location = New System.Drawing.Point(0, 14)
        Me.TRespuesta.MaxLength = 0
        Me.TRespuesta.Multiline = True
        Me.TRespuesta.Name = "TRespuesta"
        Me.TRespuesta.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TRespuesta.Size = New System.Drawing.Size(625, 103)
        Me.TRespuesta.TabIndex = 8
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.Location = New System.Drawing.Point(607, 51)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(33, 22)
        Me.Button1.TabIndex = 7
        Me.Button1.Text = "..."
        Me.Button1.UseVisualStyleBackColor = True
        '
        'TCC
        '
        Me.TCC.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TCC.Location = New System.Drawing.Point(58, 53)
        Me.TCC.Name = "TCC"
        Me.TCC.Size = New System.Drawing.Size(546, 20)
        Me.TCC.TabIndex = 6
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(12, 56)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(21, 13)
        Me.Label7.TabIndex = 5
        Me.Label7.Text = "CC"
        '
        'FMensaje
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(673, 467)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.GrUsuarios)
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "FMensaje"
        Me.Text = "Mensaje"
        Me.GrUsuarios.ResumeLayout(False)
        Me.GrUsuarios.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.SplitC.Panel1.ResumeLayout(False)
        Me.SplitC.Panel1.PerformLayout()
        Me.SplitC.Panel2.ResumeLayout(False)
        Me.SplitC.Panel2.PerformLayout()
        Me.SplitC.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GrUsuarios As System.Windows.Forms.GroupBox
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents TSB_Enviar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Cancelar As System.Windows.Forms.ToolStripButton
    Friend WithEvents LLeido As System.Windows.Forms.Label
    Friend WithEvents LLLeido As System.Windows.Forms.Label
    Friend WithEvents BPara As System.Windows.Forms.Button
    Friend WithEvents TPara As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents LDe As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TSB_Cerrar As System.Windows.Forms.ToolStripButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TAsunto As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TSB_Responder As System.Windows.Forms.ToolStripButton
    Friend WithEvents SplitC As System.Windows.Forms.SplitContainer
    Friend WithEvents TCuerpo As System.Windows.Forms.TextBox
    Friend WithEvents TRespuesta As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents TCC As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
End Class
End Namespace
