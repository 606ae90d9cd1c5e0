Namespace StrTrazabilidad
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FMensajesInstantaneos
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
        Me.BCancelar = New System.Windows.Forms.Button()
        Me.BEnviar = New System.Windows.Forms.Button()
        Me.TMensaje = New System.Windows.Forms.TextBox()
        Me.BDestinatarios = New System.Windows.Forms.Button()
        Me.TDestinatarios = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LDesti = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'BCancelar
        '
        Me.BCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BCancelar.BackColor = System.Drawing.SystemColors.Control
        Me.BCancelar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCancelar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCancelar.Location = New System.Drawing.Point(258, 293)
        Me.BCancelar.Name = "BCancelar"
        Me.BCancelar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCancelar.Size = New System.Drawing.Size(81, 33)
        Me.BCancelar.TabIndex = 13
        Me.BCancelar.Text = "&Cancelar"
        Me.BCancelar.UseVisualStyleBackColor = False
        '
        'BEnviar
        '
        Me.BEnviar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BEnviar.BackColor = System.Drawing.SystemColors.Control
        Me.BEnviar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BEnviar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BEnviar.Location = New System.Drawing.Point(146, 293)
        Me.BEnviar.Name = "BEnviar"
        Me.BEnviar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BEnviar.Size = New System.Drawing.Size(81, 33)
        Me.BEnviar.TabIndex = 12
        Me.BEnviar.Text = "&Enviar"
        Me.BEnviar.UseVisualStyleBackColor = False
        '
        'TMensaje
        '
        Me.TMensaje.AcceptsReturn = True
        Me.TMensaje.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TMensaje.BackColor = System.Drawing.SystemColors.Window
        Me.TMensaje.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TMensaje.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TMensaje.Location = New System.Drawing.Point(7, 77)
        Me.TMensaje.MaxLength = 0
        Me.TMensaje.Multiline = True
        Me.TMensaje.Name = "TMensaje"
        Me.TMensaje.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TMensaje.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TMensaje.Size = New System.Drawing.Size(456, 200)
        Me.TMensaje.TabIndex = 11
        Me.TMensaje.WordWrap = False
        '
        'BDestinatarios
        '
        Me.BDestinatarios.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BDestinatarios.BackColor = System.Drawing.SystemColors.Control
        Me.BDestinatarios.Cursor = System.Windows.Forms.Cursors.Default
        Me.BDestinatarios.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BDestinatarios.Location = New System.Drawing.Point(430, 29)
        Me.BDestinatarios.Name = "BDestinatarios"
        Me.BDestinatarios.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BDestinatarios.Size = New System.Drawing.Size(33, 20)
        Me.BDestinatarios.TabIndex = 9
        Me.BDestinatarios.Text = "..."
        Me.BDestinatarios.UseVisualStyleBackColor = False
        '
        'TDestinatarios
        '
        Me.TDestinatarios.AcceptsReturn = True
        Me.TDestinatarios.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TDestinatarios.BackColor = System.Drawing.SystemColors.Window
        Me.TDestinatarios.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDestinatarios.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDestinatarios.Location = New System.Drawing.Point(7, 29)
        Me.TDestinatarios.MaxLength = 0
        Me.TDestinatarios.Name = "TDestinatarios"
        Me.TDestinatarios.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TDestinatarios.Size = New System.Drawing.Size(422, 20)
        Me.TDestinatarios.TabIndex = 8
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(7, 61)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(47, 13)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "Mensaje"
        '
        'LDesti
        '
        Me.LDesti.AutoSize = True
        Me.LDesti.BackColor = System.Drawing.SystemColors.Control
        Me.LDesti.Cursor = System.Windows.Forms.Cursors.Default
        Me.LDesti.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LDesti.Location = New System.Drawing.Point(7, 13)
        Me.LDesti.Name = "LDesti"
        Me.LDesti.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LDesti.Size = New System.Drawing.Size(68, 13)
        Me.LDesti.TabIndex = 7
        Me.LDesti.Text = "&Destinatarios"
        '
        'FMensajesInstantaneos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BCancelar
        Me.ClientSize = New System.Drawing.Size(470, 338)
        Me.ControlBox = False
        Me.Controls.Add(Me.BCancelar)
        Me.Controls.Add(Me.BEnviar)
        Me.Controls.Add(Me.TMensaje)
        Me.Controls.Add(Me.BDestinatarios)
        Me.Controls.Add(Me.TDestinatarios)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.LDesti)
        Me.KeyPreview = True
        Me.Name = "FMensajesInstantaneos"
        Me.Text = "Mensajes Instantaneos"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents BCancelar As System.Windows.Forms.Button
    Public WithEvents BEnviar As System.Windows.Forms.Button
    Public WithEvents TMensaje As System.Windows.Forms.TextBox
    Public WithEvents BDestinatarios As System.Windows.Forms.Button
    Public WithEvents TDestinatarios As System.Windows.Forms.TextBox
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents LDesti As System.Windows.Forms.Label
End Class
End Namespace
