Namespace LorvaRa
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FMensajeInterno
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
        Me.GrEnviado = New System.Windows.Forms.GroupBox()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Enviar = New System.Windows.Forms.ToolStripButton()
        Me.TSB_MArcarLeido = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Cancelar = New System.Windows.Forms.ToolStripButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GrDestinatario = New System.Windows.Forms.GroupBox()
        Me.LDestinatario = New System.Windows.Forms.Label()
        Me.TDestinatario = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.LDestinatarioFecha = New System.Windows.Forms.Label()
        Me.GrContenido = New System.Windows.Forms.GroupBox()
        Me.GrAsunto = New System.Windows.Forms.GroupBox()
        Me.TAsunto = New System.Windows.Forms.TextBox()
        Me.TContenido = New System.Windows.Forms.TextBox()
        Me.BDestinatario = New System.Windows.Forms.Button()
        Me.GrEnviado.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.GrDestinatario.SuspendLayout()
        Me.GrContenido.SuspendLayout()
        Me.GrAsunto.SuspendLayout()
        Me.SuspendLayout()
        '
        'GrEnviado
        '
        Me.GrEnviado.Controls.Add(Me.Label3)
        Me.GrEnviado.Controls.Add(Me.Label1)
        Me.GrEnviado.Location = New System.Drawing.Point(12, 40)
        Me.GrEnviado.Name = "GrEnviado"
        Me.GrEnviado.Size = New System.Drawing.Size(353, 81)
        Me.GrEnviado.TabIndex = 0
        Me.GrEnviado.TabStop = False
        Me.GrEnviado.Text = "Enviado por"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_Enviar, Me.ToolStripSeparator1, Me.TSB_MArcarLeido, Me.TSB_Cancelar})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(762, 25)
        Me.ToolStrip1.TabIndex = 1
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_Enviar
        '
        Me.TSB_Enviar.Image = My.Resources.Imagenes.EnvelopeHS
        Me.TSB_Enviar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Enviar.Name = "TSB_Enviar"
        Me.TSB_Enviar.Size = New System.Drawing.Size(100, 22)
        Me.TSB_Enviar.Text = "Enviar mensaje"
        '
        'TSB_MArcarLeido
        '
        Me.TSB_MArcarLeido.Image = My.Resources.Imagenes.Aceptar_16
        Me.TSB_MArcarLeido.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_MArcarLeido.Name = "TSB_MArcarLeido"
        Me.TSB_MArcarLeido.Size = New System.Drawing.Size(156, 22)
        Me.TSB_MArcarLeido.Text = "Cerrar y marcar como leído"
        '
        'TSB_Cancelar
        '
        Me.TSB_Cancelar.Image = My.Resources.Imagenes.Cancelar
        Me.TSB_Cancelar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Cancelar.Name = "TSB_Cancelar"
        Me.TSB_Cancelar.Size = New System.Drawing.Size(69, 22)
        Me.TSB_Cancelar.Text = "Cancelar"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(16, 27)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(39, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Label1"
        '
        'GrDestinatario
        '
        Me.GrDestinatario.Controls.Add(Me.BDestinatario)
        Me.GrDestinatario.Controls.Add(Me.LDestinatarioFecha)
        Me.GrDestinatario.Controls.Add(Me.LDestinatario)
        Me.GrDestinatario.Controls.Add(Me.TDestinatario)
        Me.GrDestinatario.Location = New System.Drawing.Point(371, 40)
        Me.GrDestinatario.Name = "GrDestinatario"
        Me.GrDestinatario.Size = New System.Drawing.Size(379, 81)
        Me.GrDestinatario.TabIndex = 2
        Me.GrDestinatario.TabStop = False
        Me.GrDestinatario.Text = "Enviado por"
        '
        'LDestinatario
        '
        Me.LDestinatario.AutoSize = True
        Me.LDestinatario.Location = New System.Drawing.Point(132, 27)
        Me.LDestinatario.Name = "LDestinatario"
        Me.LDestinatario.Size = New System.Drawing.Size(69, 13)
        Me.LDestinatario.TabIndex = 1
        Me.LDestinatario.Text = "LDestinatario"
        '
        'TDestinatario
        '
        Me.TDestinatario.Location = New System.Drawing.Point(12, 24)
        Me.TDestinatario.Name = "TDestinatario"
        Me.TDestinatario.Size = New System.Drawing.Size(82, 20)
        Me.TDestinatario.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(16, 50)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(39, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Label3"
        '
        'LDestinatarioFecha
        '
        Me.LDestinatarioFecha.AutoSize = True
        Me.LDestinatarioFecha.Location = New System.Drawing.Point(15, 50)
        Me.LDestinatarioFecha.Name = "LDestinatarioFecha"
        Me.LDestinatarioFecha.Size = New System.Drawing.Size(99, 13)
        Me.LDestinatarioFecha.TabIndex = 2
        Me.LDestinatarioFecha.Text = "LDestinatarioFecha"
        '
        'GrContenido
        '
        Me.GrContenido.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrContenido.Controls.Add(Me.TContenido)
        Me.GrContenido.Location = New System.Drawing.Point(12, 183)
        Me.GrContenido.Name = "GrContenido"
        Me.GrContenido.Size = New System.Drawing.Size(738, 271)
        Me.GrContenido.TabIndex = 3
        Me.GrContenido.TabStop = False
        Me.GrContenido.Text = "Contenido"
        '
        'GrAsunto
        '
        Me.GrAsunto.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrAsunto.Controls.Add(Me.TAsunto)
        Me.GrAsunto.Location = New System.Drawing.Point(12, 127)
        Me.GrAsunto.Name = "GrAsunto"
        Me.GrAsunto.Size = New System.Drawing.Size(738, 50)
        Me.GrAsunto.TabIndex = 4
        Me.GrAsunto.TabStop = False
        Me.GrAsunto.Text = "Asunto"
        '
        'TAsunto
        '
        Me.TAsunto.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TAsunto.Location = New System.Drawing.Point(19, 19)
        Me.TAsunto.Name = "TAsunto"
        Me.TAsunto.Size = New System.Drawing.Size(700, 20)
        Me.TAsunto.TabIndex = 1
        '
        'TContenido
        '
        Me.TContenido.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TContenido.Location = New System.Drawing.Point(19, 19)
        Me.TContenido.MaxLength = 0
        Me.TContenido.Multiline = True
        Me.TContenido.Name = "TContenido"
        Me.TContenido.Size = New System.Drawing.Size(700, 236)
        Me.TContenido.TabIndex = 2
        '
        'BDestinatario
        '
        Me.BDestinatario.Location = New System.Drawing.Point(95, 24)
        Me.BDestinatario.Name = "BDestinatario"
        Me.BDestinatario.Size = New System.Drawing.Size(33, 20)
        Me.BDestinatario.TabIndex = 3
        Me.BDestinatario.Text = "..."
        Me.BDestinatario.UseVisualStyleBackColor = True
        '
        'FMensajeInterno
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(762, 466)
        Me.Controls.Add(Me.GrAsunto)
        Me.Controls.Add(Me.GrContenido)
        Me.Controls.Add(Me.GrDestinatario)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.GrEnviado)
        Me.Name = "FMensajeInterno"
        Me.Text = "Mensaje interno"
        Me.GrEnviado.ResumeLayout(False)
        Me.GrEnviado.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.GrDestinatario.ResumeLayout(False)
        Me.GrDestinatario.PerformLayout()
        Me.GrContenido.ResumeLayout(False)
        Me.GrContenido.PerformLayout()
        Me.GrAsunto.ResumeLayout(False)
        Me.GrAsunto.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents GrEnviado As GroupBox
    Friend WithEvents ToolStrip1 As ToolStrip
    Friend WithEvents TSB_Enviar As ToolStripButton
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents TSB_MArcarLeido As ToolStripButton
    Friend WithEvents TSB_Cancelar As ToolStripButton
    Friend WithEvents Label3 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents GrDestinatario As GroupBox
    Friend WithEvents LDestinatarioFecha As Label
    Friend WithEvents LDestinatario As Label
    Friend WithEvents TDestinatario As TextBox
    Friend WithEvents GrContenido As GroupBox
    Friend WithEvents TContenido As TextBox
    Friend WithEvents GrAsunto As GroupBox
    Friend WithEvents TAsunto As TextBox
    Friend WithEvents BDestinatario As Button
End Class
End Namespace
